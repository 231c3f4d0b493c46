Partial Public Class diaSettings
    Inherits Form


    ''' <summary>
    ''' One handler serves all four per-node quantity combo boxes, cmbRPDO_QTY1 to cmbRPDO_QTY4. It
    ''' enforces one rule per node: the first N COB-ID text boxes are enabled and the other 16 - N
    ''' are disabled, where N is the selected quantity from 1 to 16. Every branch writes all sixteen
    ''' Enabled flags of its node, so the result depends only on the current selection and never on
    ''' the previous one. For example, lowering the quantity from 10 to 3 disables fields 4 to 10
    ''' again. Only the node whose combo box raised the event is changed; the other three keep their
    ''' state.
    ''' </summary>
    Private Sub cmbRPDO_QTY_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbRPDO_QTY1.SelectedIndexChanged, cmbRPDO_QTY2.SelectedIndexChanged, cmbRPDO_QTY3.SelectedIndexChanged, cmbRPDO_QTY4.SelectedIndexChanged
        ' sender is declared as Object, so sender.name and sender.SelectedIndex are resolved at
        ' run time through late binding, which only compiles with Option Strict off for this file.
        ' Each Case string is compared with the combo box's designer Name. If a combo box is
        ' renamed and its Case string is not, that node matches nothing and its fields stop
        ' responding, with no error raised. Adding a node needs both a new entry in the Handles
        ' list and a new Case here.
        Select Case sender.name
            ' SelectedIndexChanged is raised when code sets SelectedIndex as well as when the user
            ' picks an item. Loading a stored quantity into a combo box therefore applies this
            ' same enabling without a separate call.
            Case "cmbRPDO_QTY1"
                ' SelectedIndex is zero-based while the quantity starts at 1, so index i enables
                ' fields 1 to i + 1. The displayed quantity only matches the enabled count if the
                ' combo items are in ascending order from 1 to 16. An index of -1 (no selection)
                ' or anything above 15 matches no Case. The fields then keep their previous
                ' Enabled state, which is the designer's initial state if no valid selection has
                ' been made yet.
                Select Case sender.SelectedIndex
                    ' Index 0 means one receive PDO, so RPDO1 stays enabled. No selection disables
                    ' every COB-ID field of a node.
                    Case 0
                        ' In the field names the PDO number comes first and the node number last.
                        ' txtRPDO3_COBID1 is the third receive PDO of node 1, not the first PDO of
                        ' node 3. Each node's block uses only the suffix that matches its combo
                        ' box number.
                        txtRPDO1_COBID1.Enabled = True
                        ' Setting Enabled to False only greys the box out. Windows Forms leaves
                        ' its Text unchanged, so a COB-ID typed earlier stays in a field that is
                        ' later disabled.
                        txtRPDO2_COBID1.Enabled = False
                        ' The remaining lines of this branch also write False, so index 0 leaves
                        ' one enabled field and fifteen disabled ones. Every branch in this
                        ' handler has the same shape: one run of True lines, then one run of False
                        ' lines. The last True line is on the field whose number is the index plus
                        ' one. Checking that boundary line is the quickest way to verify a branch
                        ' after an edit.
                        txtRPDO3_COBID1.Enabled = False
                        txtRPDO4_COBID1.Enabled = False
                        txtRPDO5_COBID1.Enabled = False
                        txtRPDO6_COBID1.Enabled = False
                        txtRPDO7_COBID1.Enabled = False
                        txtRPDO8_COBID1.Enabled = False
                        txtRPDO9_COBID1.Enabled = False
                        ' Each line in a branch writes a different field, and no line reads
                        ' another field's state. The order of the sixteen assignments inside a
                        ' branch therefore has no effect on the result. Lines may be reordered for
                        ' readability without changing behaviour, as long as none is dropped or
                        ' written with the wrong value.
                        txtRPDO10_COBID1.Enabled = False
                        txtRPDO11_COBID1.Enabled = False
                        txtRPDO12_COBID1.Enabled = False
                        txtRPDO13_COBID1.Enabled = False
                        txtRPDO14_COBID1.Enabled = False
                        txtRPDO15_COBID1.Enabled = False
                        ' This is the last line of node 1's Case 0. A VB Select Case runs only the
                        ' first matching Case and never falls through into the next one. Control
                        ' leaves the inner Select here, skips the node 2 to node 4 blocks of the
                        ' outer Select, and the handler returns.
                        txtRPDO16_COBID1.Enabled = False

                    ' Index 1 selects two PDOs: fields 1 and 2 are enabled and 3 to 16 are
                    ' disabled.
                    Case 1
                        ' Every branch can be read with one rule: field k is enabled exactly when
                        ' the index is at least k - 1. For index 1, fields 1 and 2 pass that test,
                        ' since 1 >= 0 and 1 >= 1. Field 3 would need an index of 2, so it and
                        ' every later field are set to False.
                        txtRPDO1_COBID1.Enabled = True
                        txtRPDO2_COBID1.Enabled = True
                        txtRPDO3_COBID1.Enabled = False
                        txtRPDO4_COBID1.Enabled = False
                        txtRPDO5_COBID1.Enabled = False
                        txtRPDO6_COBID1.Enabled = False
                        txtRPDO7_COBID1.Enabled = False
                        txtRPDO8_COBID1.Enabled = False
                        txtRPDO9_COBID1.Enabled = False
                        txtRPDO10_COBID1.Enabled = False
                        txtRPDO11_COBID1.Enabled = False
                        txtRPDO12_COBID1.Enabled = False
                        txtRPDO13_COBID1.Enabled = False
                        txtRPDO14_COBID1.Enabled = False
                        txtRPDO15_COBID1.Enabled = False
                        txtRPDO16_COBID1.Enabled = False

                    ' Worked example: index 2 gives a quantity of 3, so fields 1 to 3 are enabled
                    ' and the thirteen fields 4 to 16 are disabled.
                    Case 2
                        ' Compared with Case 1, only txtRPDO3_COBID1 changes value, from False to
                        ' True. Adjacent cases always differ in exactly one field. Moving the
                        ' selection up or down by one item therefore flips a single text box, even
                        ' though all sixteen assignments run on each event.
                        txtRPDO1_COBID1.Enabled = True
                        txtRPDO2_COBID1.Enabled = True
                        txtRPDO3_COBID1.Enabled = True
                        txtRPDO4_COBID1.Enabled = False
                        txtRPDO5_COBID1.Enabled = False
                        txtRPDO6_COBID1.Enabled = False
                        txtRPDO7_COBID1.Enabled = False
                        txtRPDO8_COBID1.Enabled = False
                        txtRPDO9_COBID1.Enabled = False
                        txtRPDO10_COBID1.Enabled = False
                        txtRPDO11_COBID1.Enabled = False
                        txtRPDO12_COBID1.Enabled = False
                        txtRPDO13_COBID1.Enabled = False
                        txtRPDO14_COBID1.Enabled = False
                        txtRPDO15_COBID1.Enabled = False
                        txtRPDO16_COBID1.Enabled = False

                    ' Index 3 stands for a quantity of 4. The enabled count is the index plus one,
                    ' 3 + 1 = 4. The disabled count is 15 minus the index, 15 - 3 = 12, which
                    ' covers fields 5 to 16. The two counts always add up to sixteen, one line per
                    ' field.
                    Case 3
                        txtRPDO1_COBID1.Enabled = True
                        txtRPDO2_COBID1.Enabled = True
                        txtRPDO3_COBID1.Enabled = True
                        txtRPDO4_COBID1.Enabled = True
                        ' txtRPDO5_COBID1 is the first False line for index 3. By the k - 1 rule,
                        ' field 5 needs an index of at least 4, one more than this branch has.
                        txtRPDO5_COBID1.Enabled = False
                        txtRPDO6_COBID1.Enabled = False
                        txtRPDO7_COBID1.Enabled = False
                        txtRPDO8_COBID1.Enabled = False
                        txtRPDO9_COBID1.Enabled = False
                        txtRPDO10_COBID1.Enabled = False
                        txtRPDO11_COBID1.Enabled = False
                        txtRPDO12_COBID1.Enabled = False
                        txtRPDO13_COBID1.Enabled = False
                        txtRPDO14_COBID1.Enabled = False
                        txtRPDO15_COBID1.Enabled = False
                        txtRPDO16_COBID1.Enabled = False

                    ' Index 4 gives a quantity of 5: fields 1 to 5 are enabled and 6 to 16 are
                    ' disabled, which is 11 disabled fields.
                    Case 4
                        ' Enabling a field again neither restores nor clears its value. Disabling
                        ' left the Text in place, so a COB-ID typed into txtRPDO5_COBID1 before
                        ' the quantity was lowered becomes editable again, with the same text,
                        ' once the quantity is raised back to 5 or more.
                        txtRPDO1_COBID1.Enabled = True
                        txtRPDO2_COBID1.Enabled = True
                        txtRPDO3_COBID1.Enabled = True
                        txtRPDO4_COBID1.Enabled = True
                        txtRPDO5_COBID1.Enabled = True
                        txtRPDO6_COBID1.Enabled = False
                        txtRPDO7_COBID1.Enabled = False
                        txtRPDO8_COBID1.Enabled = False
                        txtRPDO9_COBID1.Enabled = False
                        txtRPDO10_COBID1.Enabled = False
                        txtRPDO11_COBID1.Enabled = False
                        txtRPDO12_COBID1.Enabled = False
                        txtRPDO13_COBID1.Enabled = False
                        txtRPDO14_COBID1.Enabled = False
                        txtRPDO15_COBID1.Enabled = False
                        txtRPDO16_COBID1.Enabled = False

                    ' Index 5 gives a quantity of 6. Fields 1 to 6 are enabled, and the ten fields
                    ' 7 to 16 are disabled, since 15 - 5 = 10. The True run ends on
                    ' txtRPDO6_COBID1, and this branch differs from Case 4 only in that field.
                    Case 5
                        txtRPDO1_COBID1.Enabled = True
                        txtRPDO2_COBID1.Enabled = True
                        txtRPDO3_COBID1.Enabled = True
                        txtRPDO4_COBID1.Enabled = True
                        txtRPDO5_COBID1.Enabled = True
                        txtRPDO6_COBID1.Enabled = True
                        ' When the user moves through the list with the arrow keys,
                        ' SelectedIndexChanged is raised once per step, so this handler runs for
                        ' every index passed on the way. Each run rewrites all sixteen fields, so
                        ' only the last index reached decides the final state. The intermediate
                        ' runs leave no trace.
                        txtRPDO7_COBID1.Enabled = False
                        txtRPDO8_COBID1.Enabled = False
                        txtRPDO9_COBID1.Enabled = False
                        txtRPDO10_COBID1.Enabled = False
                        txtRPDO11_COBID1.Enabled = False
                        txtRPDO12_COBID1.Enabled = False
                        txtRPDO13_COBID1.Enabled = False
                        txtRPDO14_COBID1.Enabled = False
                        txtRPDO15_COBID1.Enabled = False
                        txtRPDO16_COBID1.Enabled = False

                    ' Index 6 gives a quantity of 7. Fields 1 to 7 are enabled, and nine fields, 8
                    ' to 16, are disabled. By the k - 1 rule, field 8 would need an index of 7, so
                    ' it is still False here.
                    Case 6
                        txtRPDO1_COBID1.Enabled = True
                        txtRPDO2_COBID1.Enabled = True
                        txtRPDO3_COBID1.Enabled = True
                        txtRPDO4_COBID1.Enabled = True
                        txtRPDO5_COBID1.Enabled = True
                        txtRPDO6_COBID1.Enabled = True
                        txtRPDO7_COBID1.Enabled = True
                        txtRPDO8_COBID1.Enabled = False
                        txtRPDO9_COBID1.Enabled = False
                        txtRPDO10_COBID1.Enabled = False
                        txtRPDO11_COBID1.Enabled = False
                        txtRPDO12_COBID1.Enabled = False
                        txtRPDO13_COBID1.Enabled = False
                        txtRPDO14_COBID1.Enabled = False
                        txtRPDO15_COBID1.Enabled = False
                        txtRPDO16_COBID1.Enabled = False

                    ' Index 7 gives a quantity of 8, half of the sixteen fields. Fields 1 to 8 are
                    ' enabled and fields 9 to 16 are disabled. This is the only branch of the node
                    ' whose True and False runs have the same length, eight lines each.
                    Case 7
                        txtRPDO1_COBID1.Enabled = True
                        txtRPDO2_COBID1.Enabled = True
                        txtRPDO3_COBID1.Enabled = True
                        txtRPDO4_COBID1.Enabled = True
                        txtRPDO5_COBID1.Enabled = True
                        txtRPDO6_COBID1.Enabled = True
                        txtRPDO7_COBID1.Enabled = True
                        txtRPDO8_COBID1.Enabled = True
                        txtRPDO9_COBID1.Enabled = False
                        txtRPDO10_COBID1.Enabled = False
                        txtRPDO11_COBID1.Enabled = False
                        txtRPDO12_COBID1.Enabled = False
                        txtRPDO13_COBID1.Enabled = False
                        txtRPDO14_COBID1.Enabled = False
                        txtRPDO15_COBID1.Enabled = False
                        txtRPDO16_COBID1.Enabled = False

                    ' Index 8 gives a quantity of 9: fields 1 to 9 are enabled and the seven
                    ' fields 10 to 16 are disabled.
                    Case 8
                        ' The nine True lines end at txtRPDO9_COBID1. Field 9 first turns on at
                        ' this index and stays on for every higher index. It is enabled in eight
                        ' of the sixteen cases, indexes 8 to 15, and disabled in the other eight.
                        txtRPDO1_COBID1.Enabled = True
                        txtRPDO2_COBID1.Enabled = True
                        txtRPDO3_COBID1.Enabled = True
                        txtRPDO4_COBID1.Enabled = True
                        txtRPDO5_COBID1.Enabled = True
                        txtRPDO6_COBID1.Enabled = True
                        txtRPDO7_COBID1.Enabled = True
                        txtRPDO8_COBID1.Enabled = True
                        txtRPDO9_COBID1.Enabled = True
                        txtRPDO10_COBID1.Enabled = False
                        txtRPDO11_COBID1.Enabled = False
                        txtRPDO12_COBID1.Enabled = False
                        txtRPDO13_COBID1.Enabled = False
                        txtRPDO14_COBID1.Enabled = False
                        txtRPDO15_COBID1.Enabled = False
                        txtRPDO16_COBID1.Enabled = False

                    ' Index 9 gives a quantity of 10: fields 1 to 10 are enabled and 11 to 16 are
                    ' disabled.
                    Case 9

                        ' Field 10 turns on here. In general, field k is True in 17 - k of the
                        ' sixteen cases. For field 10 that is 17 - 10 = 7 cases, indexes 9 to 15,
                        ' and it is False in the nine cases with indexes 0 to 8.
                        txtRPDO1_COBID1.Enabled = True
                        txtRPDO2_COBID1.Enabled = True
                        txtRPDO3_COBID1.Enabled = True
                        txtRPDO4_COBID1.Enabled = True
                        txtRPDO5_COBID1.Enabled = True
                        txtRPDO6_COBID1.Enabled = True
                        txtRPDO7_COBID1.Enabled = True
                        txtRPDO8_COBID1.Enabled = True
                        txtRPDO9_COBID1.Enabled = True
                        txtRPDO10_COBID1.Enabled = True
                        txtRPDO11_COBID1.Enabled = False
                        txtRPDO12_COBID1.Enabled = False
                        txtRPDO13_COBID1.Enabled = False
                        txtRPDO14_COBID1.Enabled = False
                        txtRPDO15_COBID1.Enabled = False
                        txtRPDO16_COBID1.Enabled = False

                    ' Index 10 gives a quantity of 11: fields 1 to 11 are enabled and the five
                    ' fields 12 to 16 are disabled. Going from here down to index 2 would flip
                    ' fields 4 to 11, eight fields, from True to False in one event.
                    Case 10
                        txtRPDO1_COBID1.Enabled = True
                        txtRPDO2_COBID1.Enabled = True
                        txtRPDO3_COBID1.Enabled = True
                        txtRPDO4_COBID1.Enabled = True
                        txtRPDO5_COBID1.Enabled = True
                        txtRPDO6_COBID1.Enabled = True
                        txtRPDO7_COBID1.Enabled = True
                        txtRPDO8_COBID1.Enabled = True
                        txtRPDO9_COBID1.Enabled = True
                        txtRPDO10_COBID1.Enabled = True
                        txtRPDO11_COBID1.Enabled = True
                        txtRPDO12_COBID1.Enabled = False
                        txtRPDO13_COBID1.Enabled = False
                        txtRPDO14_COBID1.Enabled = False
                        txtRPDO15_COBID1.Enabled = False
                        txtRPDO16_COBID1.Enabled = False

                    ' Index 11 gives a quantity of 12. The False run is 15 - 11 = 4 lines long and
                    ' covers fields 13 to 16. The True run is 11 + 1 = 12 lines and covers fields
                    ' 1 to 12.
                    Case 11
                        txtRPDO1_COBID1.Enabled = True
                        txtRPDO2_COBID1.Enabled = True
                        txtRPDO3_COBID1.Enabled = True
                        txtRPDO4_COBID1.Enabled = True
                        txtRPDO5_COBID1.Enabled = True
                        txtRPDO6_COBID1.Enabled = True
                        txtRPDO7_COBID1.Enabled = True
                        txtRPDO8_COBID1.Enabled = True
                        txtRPDO9_COBID1.Enabled = True
                        txtRPDO10_COBID1.Enabled = True
                        txtRPDO11_COBID1.Enabled = True
                        txtRPDO12_COBID1.Enabled = True
                        txtRPDO13_COBID1.Enabled = False
                        txtRPDO14_COBID1.Enabled = False
                        txtRPDO15_COBID1.Enabled = False
                        txtRPDO16_COBID1.Enabled = False

                    ' Index 12 gives a quantity of 13: only fields 14, 15 and 16 stay disabled.
                    Case 12
                        ' Thirteen True lines run from txtRPDO1_COBID1 to txtRPDO13_COBID1. The
                        ' only change from Case 11 is txtRPDO13_COBID1, which becomes True.
                        txtRPDO1_COBID1.Enabled = True
                        txtRPDO2_COBID1.Enabled = True
                        txtRPDO3_COBID1.Enabled = True
                        txtRPDO4_COBID1.Enabled = True
                        txtRPDO5_COBID1.Enabled = True
                        txtRPDO6_COBID1.Enabled = True
                        txtRPDO7_COBID1.Enabled = True
                        txtRPDO8_COBID1.Enabled = True
                        txtRPDO9_COBID1.Enabled = True
                        txtRPDO10_COBID1.Enabled = True
                        txtRPDO11_COBID1.Enabled = True
                        txtRPDO12_COBID1.Enabled = True
                        txtRPDO13_COBID1.Enabled = True
                        txtRPDO14_COBID1.Enabled = False
                        txtRPDO15_COBID1.Enabled = False
                        txtRPDO16_COBID1.Enabled = False

                    ' Index 13 gives a quantity of 14. Fields 1 to 14 are enabled, and fields 15
                    ' and 16 are the two left disabled. Stepping up from Case 12 turns on only
                    ' field 14.
                    Case 13
                        txtRPDO1_COBID1.Enabled = True
                        txtRPDO2_COBID1.Enabled = True
                        txtRPDO3_COBID1.Enabled = True
                        txtRPDO4_COBID1.Enabled = True
                        txtRPDO5_COBID1.Enabled = True
                        txtRPDO6_COBID1.Enabled = True
                        txtRPDO7_COBID1.Enabled = True
                        txtRPDO8_COBID1.Enabled = True
                        txtRPDO9_COBID1.Enabled = True
                        txtRPDO10_COBID1.Enabled = True
                        txtRPDO11_COBID1.Enabled = True
                        txtRPDO12_COBID1.Enabled = True
                        txtRPDO13_COBID1.Enabled = True
                        txtRPDO14_COBID1.Enabled = True
                        txtRPDO15_COBID1.Enabled = False
                        txtRPDO16_COBID1.Enabled = False

                    ' Index 14 gives a quantity of 15: only field 16 stays disabled.
                    Case 14
                        ' Field 15 is enabled here for the first time. By the 17 - k count, it is
                        ' True in only two cases, indexes 14 and 15, and False in the other
                        ' fourteen.
                        txtRPDO1_COBID1.Enabled = True
                        txtRPDO2_COBID1.Enabled = True
                        txtRPDO3_COBID1.Enabled = True
                        txtRPDO4_COBID1.Enabled = True
                        txtRPDO5_COBID1.Enabled = True
                        txtRPDO6_COBID1.Enabled = True
                        txtRPDO7_COBID1.Enabled = True
                        txtRPDO8_COBID1.Enabled = True
                        txtRPDO9_COBID1.Enabled = True
                        txtRPDO10_COBID1.Enabled = True
                        txtRPDO11_COBID1.Enabled = True
                        txtRPDO12_COBID1.Enabled = True
                        txtRPDO13_COBID1.Enabled = True
                        txtRPDO14_COBID1.Enabled = True
                        txtRPDO15_COBID1.Enabled = True
                        txtRPDO16_COBID1.Enabled = False

                    ' Index 15 is the top of the range: all sixteen fields are enabled and none
                    ' are disabled. There is no seventeenth field, so an extra combo item after
                    ' this one would match no Case and change nothing.
                    Case 15
                        ' Field 16 is True only in this branch and False in the other fifteen.
                        ' txtRPDO16_COBID1 therefore accepts input only while the combo box's
                        ' sixteenth item is selected. Clicking that same item again does not raise
                        ' SelectedIndexChanged, because the index does not change, so this branch
                        ' is not rerun.
                        txtRPDO1_COBID1.Enabled = True
                        txtRPDO2_COBID1.Enabled = True
                        txtRPDO3_COBID1.Enabled = True
                        txtRPDO4_COBID1.Enabled = True
                        txtRPDO5_COBID1.Enabled = True
                        txtRPDO6_COBID1.Enabled = True
                        txtRPDO7_COBID1.Enabled = True
                        txtRPDO8_COBID1.Enabled = True
                        txtRPDO9_COBID1.Enabled = True
                        txtRPDO10_COBID1.Enabled = True
                        txtRPDO11_COBID1.Enabled = True
                        txtRPDO12_COBID1.Enabled = True
                        txtRPDO13_COBID1.Enabled = True
                        txtRPDO14_COBID1.Enabled = True
                        txtRPDO15_COBID1.Enabled = True
                        txtRPDO16_COBID1.Enabled = True
                End Select

            ' Node 2 repeats node 1's table with the COBID2 suffix. The four blocks must keep the
            ' same shape, so a change to the mapping of one node has to be copied into the other
            ' three by hand.
            Case "cmbRPDO_QTY2"
                ' The index is zero-based, as for node 1. Only the txtRPDO*_COBID2 fields change
                ' here, because this branch runs only when cmbRPDO_QTY2 raised the event.
                Select Case sender.SelectedIndex
                    ' As in every node, index 0 keeps RPDO1 enabled and disables the other fifteen
                    ' fields.
                    Case 0
                        ' Every line in this block must carry the COBID2 suffix. A line left with
                        ' a COBID1 name after copying from node 1 would still compile. It would
                        ' then change node 1's field whenever node 2's quantity changes, while the
                        ' matching node 2 field would never be written.
                        txtRPDO1_COBID2.Enabled = True
                        txtRPDO2_COBID2.Enabled = False
                        txtRPDO3_COBID2.Enabled = False
                        txtRPDO4_COBID2.Enabled = False
                        txtRPDO5_COBID2.Enabled = False
                        txtRPDO6_COBID2.Enabled = False
                        txtRPDO7_COBID2.Enabled = False
                        txtRPDO8_COBID2.Enabled = False
                        txtRPDO9_COBID2.Enabled = False
                        txtRPDO10_COBID2.Enabled = False
                        txtRPDO11_COBID2.Enabled = False
                        txtRPDO12_COBID2.Enabled = False
                        txtRPDO13_COBID2.Enabled = False
                        txtRPDO14_COBID2.Enabled = False
                        txtRPDO15_COBID2.Enabled = False
                        txtRPDO16_COBID2.Enabled = False

                    ' Index 1 for node 2 enables txtRPDO1_COBID2 and txtRPDO2_COBID2 and disables
                    ' the fourteen fields 3 to 16. The row of True and False values is the same as
                    ' node 1's Case 1; only the suffix differs.
                    Case 1
                        txtRPDO1_COBID2.Enabled = True
                        txtRPDO2_COBID2.Enabled = True
                        txtRPDO3_COBID2.Enabled = False
                        txtRPDO4_COBID2.Enabled = False
                        txtRPDO5_COBID2.Enabled = False
                        txtRPDO6_COBID2.Enabled = False
                        txtRPDO7_COBID2.Enabled = False
                        txtRPDO8_COBID2.Enabled = False
                        txtRPDO9_COBID2.Enabled = False
                        txtRPDO10_COBID2.Enabled = False
                        txtRPDO11_COBID2.Enabled = False
                        txtRPDO12_COBID2.Enabled = False
                        txtRPDO13_COBID2.Enabled = False
                        txtRPDO14_COBID2.Enabled = False
                        txtRPDO15_COBID2.Enabled = False
                        txtRPDO16_COBID2.Enabled = False


                    ' Index 2 for node 2 enables three fields and disables thirteen. Each node is
                    ' handled in its own block, so node 2 can sit at quantity 3 while node 1 sits
                    ' at 16. Each block keeps its own sixteen fields in step with its own combo
                    ' box.
                    Case 2
                        txtRPDO1_COBID2.Enabled = True
                        txtRPDO2_COBID2.Enabled = True
                        txtRPDO3_COBID2.Enabled = True
                        txtRPDO4_COBID2.Enabled = False
                        txtRPDO5_COBID2.Enabled = False
                        txtRPDO6_COBID2.Enabled = False
                        txtRPDO7_COBID2.Enabled = False
                        txtRPDO8_COBID2.Enabled = False
                        txtRPDO9_COBID2.Enabled = False
                        txtRPDO10_COBID2.Enabled = False
                        txtRPDO11_COBID2.Enabled = False
                        txtRPDO12_COBID2.Enabled = False
                        txtRPDO13_COBID2.Enabled = False
                        txtRPDO14_COBID2.Enabled = False
                        txtRPDO15_COBID2.Enabled = False
                        txtRPDO16_COBID2.Enabled = False

                    ' The Case labels are Integer constants compared by value with the late-bound
                    ' SelectedIndex. They match the item's position in the list, not its text.
                    ' Editing the text of a combo item therefore does not change which branch
                    ' runs.
                    Case 3
                        txtRPDO1_COBID2.Enabled = True
                        txtRPDO2_COBID2.Enabled = True
                        txtRPDO3_COBID2.Enabled = True
                        txtRPDO4_COBID2.Enabled = True
                        txtRPDO5_COBID2.Enabled = False
                        txtRPDO6_COBID2.Enabled = False
                        txtRPDO7_COBID2.Enabled = False
                        txtRPDO8_COBID2.Enabled = False
                        txtRPDO9_COBID2.Enabled = False
                        txtRPDO10_COBID2.Enabled = False
                        txtRPDO11_COBID2.Enabled = False
                        txtRPDO12_COBID2.Enabled = False
                        txtRPDO13_COBID2.Enabled = False
                        txtRPDO14_COBID2.Enabled = False
                        txtRPDO15_COBID2.Enabled = False
                        txtRPDO16_COBID2.Enabled = False

                    ' Index 4 for node 2 enables fields 1 to 5 and disables fields 6 to 16, eleven
                    ' in all. Any row can be checked by counting: the True lines equal the index
                    ' plus one, and True plus False lines equal sixteen.
                    Case 4
                        txtRPDO1_COBID2.Enabled = True
                        txtRPDO2_COBID2.Enabled = True
                        txtRPDO3_COBID2.Enabled = True
                        txtRPDO4_COBID2.Enabled = True
                        txtRPDO5_COBID2.Enabled = True
                        txtRPDO6_COBID2.Enabled = False
                        txtRPDO7_COBID2.Enabled = False
                        txtRPDO8_COBID2.Enabled = False
                        txtRPDO9_COBID2.Enabled = False
                        txtRPDO10_COBID2.Enabled = False
                        txtRPDO11_COBID2.Enabled = False
                        txtRPDO12_COBID2.Enabled = False
                        txtRPDO13_COBID2.Enabled = False
                        txtRPDO14_COBID2.Enabled = False
                        txtRPDO15_COBID2.Enabled = False
                        txtRPDO16_COBID2.Enabled = False


                    ' Index 5 enables txtRPDO1_COBID2 to txtRPDO6_COBID2 and disables the ten
                    ' fields 7 to 16. Stepping down to here from index 6 changes only field 7,
                    ' from True back to False.
                    Case 5
                        txtRPDO1_COBID2.Enabled = True
                        txtRPDO2_COBID2.Enabled = True
                        txtRPDO3_COBID2.Enabled = True
                        txtRPDO4_COBID2.Enabled = True
                        txtRPDO5_COBID2.Enabled = True
                        txtRPDO6_COBID2.Enabled = True
                        txtRPDO7_COBID2.Enabled = False
                        txtRPDO8_COBID2.Enabled = False
                        txtRPDO9_COBID2.Enabled = False
                        txtRPDO10_COBID2.Enabled = False
                        txtRPDO11_COBID2.Enabled = False
                        txtRPDO12_COBID2.Enabled = False
                        txtRPDO13_COBID2.Enabled = False
                        txtRPDO14_COBID2.Enabled = False
                        txtRPDO15_COBID2.Enabled = False
                        txtRPDO16_COBID2.Enabled = False

                    ' Index 6 gives seven enabled and nine disabled COBID2 fields. The inner
                    ' Select Case evaluates sender.SelectedIndex once, when it starts. The row to
                    ' apply is fixed before the first assignment and cannot change partway through
                    ' these sixteen lines.
                    Case 6
                        txtRPDO1_COBID2.Enabled = True
                        txtRPDO2_COBID2.Enabled = True
                        txtRPDO3_COBID2.Enabled = True
                        txtRPDO4_COBID2.Enabled = True
                        txtRPDO5_COBID2.Enabled = True
                        txtRPDO6_COBID2.Enabled = True
                        txtRPDO7_COBID2.Enabled = True
                        txtRPDO8_COBID2.Enabled = False
                        txtRPDO9_COBID2.Enabled = False
                        txtRPDO10_COBID2.Enabled = False
                        txtRPDO11_COBID2.Enabled = False
                        txtRPDO12_COBID2.Enabled = False
                        txtRPDO13_COBID2.Enabled = False
                        txtRPDO14_COBID2.Enabled = False
                        txtRPDO15_COBID2.Enabled = False
                        txtRPDO16_COBID2.Enabled = False


                    ' Index 7 for node 2 splits the fields evenly, eight enabled and eight
                    ' disabled. txtRPDO8_COBID2 is the last True line and txtRPDO9_COBID2 is the
                    ' first False one.
                    Case 7
                        txtRPDO1_COBID2.Enabled = True
                        txtRPDO2_COBID2.Enabled = True
                        txtRPDO3_COBID2.Enabled = True
                        txtRPDO4_COBID2.Enabled = True
                        txtRPDO5_COBID2.Enabled = True
                        txtRPDO6_COBID2.Enabled = True
                        txtRPDO7_COBID2.Enabled = True
                        txtRPDO8_COBID2.Enabled = True
                        txtRPDO9_COBID2.Enabled = False
                        txtRPDO10_COBID2.Enabled = False
                        txtRPDO11_COBID2.Enabled = False
                        txtRPDO12_COBID2.Enabled = False
                        txtRPDO13_COBID2.Enabled = False
                        txtRPDO14_COBID2.Enabled = False
                        txtRPDO15_COBID2.Enabled = False
                        txtRPDO16_COBID2.Enabled = False


                    ' Index 8 gives a quantity of 9: nine COBID2 fields are enabled and seven,
                    ' fields 10 to 16, are disabled. Field 9 is True here and in the seven higher
                    ' cases.
                    Case 8
                        txtRPDO1_COBID2.Enabled = True
                        txtRPDO2_COBID2.Enabled = True
                        txtRPDO3_COBID2.Enabled = True
                        txtRPDO4_COBID2.Enabled = True
                        txtRPDO5_COBID2.Enabled = True
                        txtRPDO6_COBID2.Enabled = True
                        txtRPDO7_COBID2.Enabled = True
                        txtRPDO8_COBID2.Enabled = True
                        txtRPDO9_COBID2.Enabled = True
                        txtRPDO10_COBID2.Enabled = False
                        txtRPDO11_COBID2.Enabled = False
                        txtRPDO12_COBID2.Enabled = False
                        txtRPDO13_COBID2.Enabled = False
                        txtRPDO14_COBID2.Enabled = False
                        txtRPDO15_COBID2.Enabled = False
                        txtRPDO16_COBID2.Enabled = False

                    ' Index 9 gives a quantity of 10: fields 1 to 10 are enabled and 11 to 16 are
                    ' disabled. Case 10 follows right after the last False line. In VB the next
                    ' Case keyword alone closes this branch, so no blank line or exit statement is
                    ' needed.
                    Case 9
                        txtRPDO1_COBID2.Enabled = True
                        txtRPDO2_COBID2.Enabled = True
                        txtRPDO3_COBID2.Enabled = True
                        txtRPDO4_COBID2.Enabled = True
                        txtRPDO5_COBID2.Enabled = True
                        txtRPDO6_COBID2.Enabled = True
                        txtRPDO7_COBID2.Enabled = True
                        txtRPDO8_COBID2.Enabled = True
                        txtRPDO9_COBID2.Enabled = True
                        txtRPDO10_COBID2.Enabled = True
                        txtRPDO11_COBID2.Enabled = False
                        txtRPDO12_COBID2.Enabled = False
                        txtRPDO13_COBID2.Enabled = False
                        txtRPDO14_COBID2.Enabled = False
                        txtRPDO15_COBID2.Enabled = False
                        txtRPDO16_COBID2.Enabled = False
                    ' Index 10 for node 2 enables fields 1 to 11 and disables the five fields 12
                    ' to 16. Raising the quantity from here to 16 would flip exactly those five
                    ' fields to True.
                    Case 10
                        txtRPDO1_COBID2.Enabled = True
                        txtRPDO2_COBID2.Enabled = True
                        txtRPDO3_COBID2.Enabled = True
                        txtRPDO4_COBID2.Enabled = True
                        txtRPDO5_COBID2.Enabled = True
                        txtRPDO6_COBID2.Enabled = True
                        txtRPDO7_COBID2.Enabled = True
                        txtRPDO8_COBID2.Enabled = True
                        txtRPDO9_COBID2.Enabled = True
                        txtRPDO10_COBID2.Enabled = True
                        txtRPDO11_COBID2.Enabled = True
                        txtRPDO12_COBID2.Enabled = False
                        txtRPDO13_COBID2.Enabled = False
                        txtRPDO14_COBID2.Enabled = False
                        txtRPDO15_COBID2.Enabled = False
                        txtRPDO16_COBID2.Enabled = False

                    ' Index 11 gives twelve enabled and four disabled fields. If a branch lost one
                    ' of its sixteen lines, that field would keep whatever state an earlier
                    ' selection gave it. It could then stay enabled above the chosen quantity, so
                    ' each branch needs all sixteen lines.
                    Case 11
                        txtRPDO1_COBID2.Enabled = True
                        txtRPDO2_COBID2.Enabled = True
                        txtRPDO3_COBID2.Enabled = True
                        txtRPDO4_COBID2.Enabled = True
                        txtRPDO5_COBID2.Enabled = True
                        txtRPDO6_COBID2.Enabled = True
                        txtRPDO7_COBID2.Enabled = True
                        txtRPDO8_COBID2.Enabled = True
                        txtRPDO9_COBID2.Enabled = True
                        txtRPDO10_COBID2.Enabled = True
                        txtRPDO11_COBID2.Enabled = True
                        txtRPDO12_COBID2.Enabled = True
                        txtRPDO13_COBID2.Enabled = False
                        txtRPDO14_COBID2.Enabled = False
                        txtRPDO15_COBID2.Enabled = False
                        txtRPDO16_COBID2.Enabled = False

                    ' Index 12 enables thirteen COBID2 fields. Fields 14, 15 and 16 are the three
                    ' left disabled, since 15 - 12 = 3.
                    Case 12
                        txtRPDO1_COBID2.Enabled = True
                        txtRPDO2_COBID2.Enabled = True
                        txtRPDO3_COBID2.Enabled = True
                        txtRPDO4_COBID2.Enabled = True
                        txtRPDO5_COBID2.Enabled = True
                        txtRPDO6_COBID2.Enabled = True
                        txtRPDO7_COBID2.Enabled = True
                        txtRPDO8_COBID2.Enabled = True
                        txtRPDO9_COBID2.Enabled = True
                        txtRPDO10_COBID2.Enabled = True
                        txtRPDO11_COBID2.Enabled = True
                        txtRPDO12_COBID2.Enabled = True
                        txtRPDO13_COBID2.Enabled = True
                        txtRPDO14_COBID2.Enabled = False
                        txtRPDO15_COBID2.Enabled = False
                        txtRPDO16_COBID2.Enabled = False

                    ' Index 13 gives a quantity of 14: fields 1 to 14 are enabled and fields 15
                    ' and 16 are disabled.
                    Case 13
                        txtRPDO1_COBID2.Enabled = True
                        txtRPDO2_COBID2.Enabled = True
                        txtRPDO3_COBID2.Enabled = True
                        txtRPDO4_COBID2.Enabled = True
                        txtRPDO5_COBID2.Enabled = True
                        txtRPDO6_COBID2.Enabled = True
                        txtRPDO7_COBID2.Enabled = True
                        txtRPDO8_COBID2.Enabled = True
                        txtRPDO9_COBID2.Enabled = True
                        txtRPDO10_COBID2.Enabled = True
                        txtRPDO11_COBID2.Enabled = True
                        txtRPDO12_COBID2.Enabled = True
                        txtRPDO13_COBID2.Enabled = True
                        txtRPDO14_COBID2.Enabled = True
                        txtRPDO15_COBID2.Enabled = False
                        txtRPDO16_COBID2.Enabled = False

                    ' Index 14 enables every COBID2 field except txtRPDO16_COBID2, the only False
                    ' line in this branch.
                    Case 14
                        txtRPDO1_COBID2.Enabled = True
                        txtRPDO2_COBID2.Enabled = True
                        txtRPDO3_COBID2.Enabled = True
                        txtRPDO4_COBID2.Enabled = True
                        txtRPDO5_COBID2.Enabled = True
                        txtRPDO6_COBID2.Enabled = True
                        txtRPDO7_COBID2.Enabled = True
                        txtRPDO8_COBID2.Enabled = True
                        txtRPDO9_COBID2.Enabled = True
                        txtRPDO10_COBID2.Enabled = True
                        txtRPDO11_COBID2.Enabled = True
                        txtRPDO12_COBID2.Enabled = True
                        txtRPDO13_COBID2.Enabled = True
                        txtRPDO14_COBID2.Enabled = True
                        txtRPDO15_COBID2.Enabled = True
                        txtRPDO16_COBID2.Enabled = False

                    ' Index 15 for node 2 enables all sixteen COBID2 fields.
                    Case 15
                        ' With sixteen True lines, no COBID2 field is greyed out after this
                        ' branch. Within this handler, only a later change of cmbRPDO_QTY2 to a
                        ' lower index can disable any of them again.
                        txtRPDO1_COBID2.Enabled = True
                        txtRPDO2_COBID2.Enabled = True
                        txtRPDO3_COBID2.Enabled = True
                        txtRPDO4_COBID2.Enabled = True
                        txtRPDO5_COBID2.Enabled = True
                        txtRPDO6_COBID2.Enabled = True
                        txtRPDO7_COBID2.Enabled = True
                        txtRPDO8_COBID2.Enabled = True
                        txtRPDO9_COBID2.Enabled = True
                        txtRPDO10_COBID2.Enabled = True
                        txtRPDO11_COBID2.Enabled = True
                        txtRPDO12_COBID2.Enabled = True
                        txtRPDO13_COBID2.Enabled = True
                        txtRPDO14_COBID2.Enabled = True
                        txtRPDO15_COBID2.Enabled = True
                        txtRPDO16_COBID2.Enabled = True

                End Select

            ' Node 3 block, using the COBID3 suffix. Its cases follow the same index-to-count
            ' table as nodes 1 and 2.
            Case "cmbRPDO_QTY3"
                ' Here SelectedIndex is read from cmbRPDO_QTY3, the sender. Because sender is
                ' Object, a misspelled member name on this line would not be caught when
                ' compiling. It would surface as a MissingMemberException at run time, the first
                ' time node 3's quantity changes.
                Select Case sender.SelectedIndex
                    ' Index 0 for node 3 leaves only txtRPDO1_COBID3 enabled.
                    Case 0
                        ' Node 3 at quantity 1: only the first COBID3 field accepts input, and
                        ' fields 2 to 16, fifteen in all, are disabled. A disabled text box cannot
                        ' be clicked into or typed in, but code can still set and read its Text.
                        txtRPDO1_COBID3.Enabled = True
                        txtRPDO2_COBID3.Enabled = False
                        txtRPDO3_COBID3.Enabled = False
                        txtRPDO4_COBID3.Enabled = False
                        txtRPDO5_COBID3.Enabled = False
                        txtRPDO6_COBID3.Enabled = False
                        txtRPDO7_COBID3.Enabled = False
                        txtRPDO8_COBID3.Enabled = False
                        txtRPDO9_COBID3.Enabled = False
                        txtRPDO10_COBID3.Enabled = False
                        txtRPDO11_COBID3.Enabled = False
                        txtRPDO12_COBID3.Enabled = False
                        txtRPDO13_COBID3.Enabled = False
                        txtRPDO14_COBID3.Enabled = False
                        txtRPDO15_COBID3.Enabled = False
                        txtRPDO16_COBID3.Enabled = False

                    ' Index 1 for node 3 gives two enabled fields and fourteen disabled ones. Tab
                    ' skips disabled text boxes, so keyboard focus moves only through the COB-ID
                    ' fields this branch leaves enabled.
                    Case 1
                        txtRPDO1_COBID3.Enabled = True
                        txtRPDO2_COBID3.Enabled = True
                        txtRPDO3_COBID3.Enabled = False
                        txtRPDO4_COBID3.Enabled = False
                        txtRPDO5_COBID3.Enabled = False
                        txtRPDO6_COBID3.Enabled = False
                        txtRPDO7_COBID3.Enabled = False
                        txtRPDO8_COBID3.Enabled = False
                        txtRPDO9_COBID3.Enabled = False
                        txtRPDO10_COBID3.Enabled = False
                        txtRPDO11_COBID3.Enabled = False
                        txtRPDO12_COBID3.Enabled = False
                        txtRPDO13_COBID3.Enabled = False
                        txtRPDO14_COBID3.Enabled = False
                        txtRPDO15_COBID3.Enabled = False
                        txtRPDO16_COBID3.Enabled = False

                    ' Index 2 for node 3 enables txtRPDO1_COBID3 to txtRPDO3_COBID3 and writes
                    ' False to fields 4 to 16, thirteen lines. The row matches Case 2 of nodes 1
                    ' and 2 exactly, apart from the suffix.
                    Case 2
                        txtRPDO1_COBID3.Enabled = True
                        txtRPDO2_COBID3.Enabled = True
                        txtRPDO3_COBID3.Enabled = True
                        txtRPDO4_COBID3.Enabled = False
                        txtRPDO5_COBID3.Enabled = False
                        txtRPDO6_COBID3.Enabled = False
                        txtRPDO7_COBID3.Enabled = False
                        txtRPDO8_COBID3.Enabled = False
                        txtRPDO9_COBID3.Enabled = False
                        txtRPDO10_COBID3.Enabled = False
                        txtRPDO11_COBID3.Enabled = False
                        txtRPDO12_COBID3.Enabled = False
                        txtRPDO13_COBID3.Enabled = False
                        txtRPDO14_COBID3.Enabled = False
                        txtRPDO15_COBID3.Enabled = False
                        txtRPDO16_COBID3.Enabled = False

                    ' Index 3 for node 3 gives four enabled and twelve disabled fields. Going from
                    ' index 12 down to here would switch off fields 5 to 13, nine fields, in a
                    ' single event.
                    Case 3
                        txtRPDO1_COBID3.Enabled = True
                        txtRPDO2_COBID3.Enabled = True
                        txtRPDO3_COBID3.Enabled = True
                        txtRPDO4_COBID3.Enabled = True
                        txtRPDO5_COBID3.Enabled = False
                        txtRPDO6_COBID3.Enabled = False
                        txtRPDO7_COBID3.Enabled = False
                        txtRPDO8_COBID3.Enabled = False
                        txtRPDO9_COBID3.Enabled = False
                        txtRPDO10_COBID3.Enabled = False
                        txtRPDO11_COBID3.Enabled = False
                        txtRPDO12_COBID3.Enabled = False
                        txtRPDO13_COBID3.Enabled = False
                        txtRPDO14_COBID3.Enabled = False
                        txtRPDO15_COBID3.Enabled = False
                        txtRPDO16_COBID3.Enabled = False

                    ' Index 4 for node 3 gives five enabled and eleven disabled fields, with
                    ' txtRPDO6_COBID3 as the first False line. If the container holding these text
                    ' boxes were itself disabled, setting True here would not make them usable
                    ' until the container was enabled again.
                    Case 4
                        txtRPDO1_COBID3.Enabled = True
                        txtRPDO2_COBID3.Enabled = True
                        txtRPDO3_COBID3.Enabled = True
                        txtRPDO4_COBID3.Enabled = True
                        txtRPDO5_COBID3.Enabled = True
                        txtRPDO6_COBID3.Enabled = False
                        txtRPDO7_COBID3.Enabled = False
                        txtRPDO8_COBID3.Enabled = False
                        txtRPDO9_COBID3.Enabled = False
                        txtRPDO10_COBID3.Enabled = False
                        txtRPDO11_COBID3.Enabled = False
                        txtRPDO12_COBID3.Enabled = False
                        txtRPDO13_COBID3.Enabled = False
                        txtRPDO14_COBID3.Enabled = False
                        txtRPDO15_COBID3.Enabled = False
                        txtRPDO16_COBID3.Enabled = False


                    ' Index 5 for node 3 gives a quantity of 6: fields 1 to 6 are enabled and
                    ' fields 7 to 16 are disabled. Only field 6 differs from Case 4.
                    Case 5
                        txtRPDO1_COBID3.Enabled = True
                        txtRPDO2_COBID3.Enabled = True
                        txtRPDO3_COBID3.Enabled = True
                        txtRPDO4_COBID3.Enabled = True
                        txtRPDO5_COBID3.Enabled = True
                        txtRPDO6_COBID3.Enabled = True
                        txtRPDO7_COBID3.Enabled = False
                        txtRPDO8_COBID3.Enabled = False
                        txtRPDO9_COBID3.Enabled = False
                        txtRPDO10_COBID3.Enabled = False
                        txtRPDO11_COBID3.Enabled = False
                        txtRPDO12_COBID3.Enabled = False
                        txtRPDO13_COBID3.Enabled = False
                        txtRPDO14_COBID3.Enabled = False
                        txtRPDO15_COBID3.Enabled = False
                        txtRPDO16_COBID3.Enabled = False

                    ' Index 6 for node 3 gives seven enabled and nine disabled fields. Field 7 is
                    ' True here and in every higher case, 17 - 7 = 10 cases in all, indexes 6 to
                    ' 15.
                    Case 6
                        txtRPDO1_COBID3.Enabled = True
                        txtRPDO2_COBID3.Enabled = True
                        txtRPDO3_COBID3.Enabled = True
                        txtRPDO4_COBID3.Enabled = True
                        txtRPDO5_COBID3.Enabled = True
                        txtRPDO6_COBID3.Enabled = True
                        txtRPDO7_COBID3.Enabled = True
                        txtRPDO8_COBID3.Enabled = False
                        txtRPDO9_COBID3.Enabled = False
                        txtRPDO10_COBID3.Enabled = False
                        txtRPDO11_COBID3.Enabled = False
                        txtRPDO12_COBID3.Enabled = False
                        txtRPDO13_COBID3.Enabled = False
                        txtRPDO14_COBID3.Enabled = False
                        txtRPDO15_COBID3.Enabled = False
                        txtRPDO16_COBID3.Enabled = False

                    ' Index 7 for node 3 splits the sixteen COBID3 fields into eight enabled and
                    ' eight disabled. From here, a move to index 0 disables seven fields and a
                    ' move to index 15 enables eight.
                    Case 7
                        txtRPDO1_COBID3.Enabled = True
                        txtRPDO2_COBID3.Enabled = True
                        txtRPDO3_COBID3.Enabled = True
                        txtRPDO4_COBID3.Enabled = True
                        txtRPDO5_COBID3.Enabled = True
                        txtRPDO6_COBID3.Enabled = True
                        txtRPDO7_COBID3.Enabled = True
                        txtRPDO8_COBID3.Enabled = True
                        txtRPDO9_COBID3.Enabled = False
                        txtRPDO10_COBID3.Enabled = False
                        txtRPDO11_COBID3.Enabled = False
                        txtRPDO12_COBID3.Enabled = False
                        txtRPDO13_COBID3.Enabled = False
                        txtRPDO14_COBID3.Enabled = False
                        txtRPDO15_COBID3.Enabled = False
                        txtRPDO16_COBID3.Enabled = False

                    ' Index 8 for node 3 gives nine enabled and seven disabled fields, with the
                    ' False run starting at txtRPDO10_COBID3.
                    Case 8
                        txtRPDO1_COBID3.Enabled = True
                        txtRPDO2_COBID3.Enabled = True
                        txtRPDO3_COBID3.Enabled = True
                        txtRPDO4_COBID3.Enabled = True
                        txtRPDO5_COBID3.Enabled = True
                        txtRPDO6_COBID3.Enabled = True
                        txtRPDO7_COBID3.Enabled = True
                        txtRPDO8_COBID3.Enabled = True
                        txtRPDO9_COBID3.Enabled = True
                        txtRPDO10_COBID3.Enabled = False
                        txtRPDO11_COBID3.Enabled = False
                        txtRPDO12_COBID3.Enabled = False
                        txtRPDO13_COBID3.Enabled = False
                        txtRPDO14_COBID3.Enabled = False
                        txtRPDO15_COBID3.Enabled = False
                        txtRPDO16_COBID3.Enabled = False

                    ' Index 9 for node 3 gives a quantity of 10. Six fields, 11 to 16, are
                    ' disabled, since 15 - 9 = 6.
                    Case 9
                        txtRPDO1_COBID3.Enabled = True
                        txtRPDO2_COBID3.Enabled = True
                        txtRPDO3_COBID3.Enabled = True
                        txtRPDO4_COBID3.Enabled = True
                        txtRPDO5_COBID3.Enabled = True
                        txtRPDO6_COBID3.Enabled = True
                        txtRPDO7_COBID3.Enabled = True
                        txtRPDO8_COBID3.Enabled = True
                        txtRPDO9_COBID3.Enabled = True
                        txtRPDO10_COBID3.Enabled = True
                        txtRPDO11_COBID3.Enabled = False
                        txtRPDO12_COBID3.Enabled = False
                        txtRPDO13_COBID3.Enabled = False
                        txtRPDO14_COBID3.Enabled = False
                        txtRPDO15_COBID3.Enabled = False
                        txtRPDO16_COBID3.Enabled = False

                    ' Index 10 for node 3 gives eleven enabled and five disabled fields. Field 11
                    ' first turns on at this index and is True in 17 - 11 = 6 cases.
                    Case 10
                        txtRPDO1_COBID3.Enabled = True
                        txtRPDO2_COBID3.Enabled = True
                        txtRPDO3_COBID3.Enabled = True
                        txtRPDO4_COBID3.Enabled = True
                        txtRPDO5_COBID3.Enabled = True
                        txtRPDO6_COBID3.Enabled = True
                        txtRPDO7_COBID3.Enabled = True
                        txtRPDO8_COBID3.Enabled = True
                        txtRPDO9_COBID3.Enabled = True
                        txtRPDO10_COBID3.Enabled = True
                        txtRPDO11_COBID3.Enabled = True
                        txtRPDO12_COBID3.Enabled = False
                        txtRPDO13_COBID3.Enabled = False
                        txtRPDO14_COBID3.Enabled = False
                        txtRPDO15_COBID3.Enabled = False
                        txtRPDO16_COBID3.Enabled = False

                    ' Index 11 for node 3 enables twelve fields, and fields 13 to 16 stay
                    ' disabled.
                    Case 11
                        txtRPDO1_COBID3.Enabled = True
                        txtRPDO2_COBID3.Enabled = True
                        txtRPDO3_COBID3.Enabled = True
                        txtRPDO4_COBID3.Enabled = True
                        txtRPDO5_COBID3.Enabled = True
                        txtRPDO6_COBID3.Enabled = True
                        txtRPDO7_COBID3.Enabled = True
                        txtRPDO8_COBID3.Enabled = True
                        txtRPDO9_COBID3.Enabled = True
                        txtRPDO10_COBID3.Enabled = True
                        txtRPDO11_COBID3.Enabled = True
                        txtRPDO12_COBID3.Enabled = True
                        txtRPDO13_COBID3.Enabled = False
                        txtRPDO14_COBID3.Enabled = False
                        txtRPDO15_COBID3.Enabled = False
                        txtRPDO16_COBID3.Enabled = False

                    ' Index 12 for node 3 gives thirteen enabled fields and three disabled ones,
                    ' fields 14 to 16.
                    Case 12
                        txtRPDO1_COBID3.Enabled = True
                        txtRPDO2_COBID3.Enabled = True
                        txtRPDO3_COBID3.Enabled = True
                        txtRPDO4_COBID3.Enabled = True
                        txtRPDO5_COBID3.Enabled = True
                        txtRPDO6_COBID3.Enabled = True
                        txtRPDO7_COBID3.Enabled = True
                        txtRPDO8_COBID3.Enabled = True
                        txtRPDO9_COBID3.Enabled = True
                        txtRPDO10_COBID3.Enabled = True
                        txtRPDO11_COBID3.Enabled = True
                        txtRPDO12_COBID3.Enabled = True
                        txtRPDO13_COBID3.Enabled = True
                        txtRPDO14_COBID3.Enabled = False
                        txtRPDO15_COBID3.Enabled = False
                        txtRPDO16_COBID3.Enabled = False


                    ' Index 13 for node 3 gives a quantity of 14 and leaves fields 15 and 16
                    ' disabled.
                    Case 13
                        txtRPDO1_COBID3.Enabled = True
                        txtRPDO2_COBID3.Enabled = True
                        txtRPDO3_COBID3.Enabled = True
                        txtRPDO4_COBID3.Enabled = True
                        txtRPDO5_COBID3.Enabled = True
                        txtRPDO6_COBID3.Enabled = True
                        txtRPDO7_COBID3.Enabled = True
                        txtRPDO8_COBID3.Enabled = True
                        txtRPDO9_COBID3.Enabled = True
                        txtRPDO10_COBID3.Enabled = True
                        txtRPDO11_COBID3.Enabled = True
                        txtRPDO12_COBID3.Enabled = True
                        txtRPDO13_COBID3.Enabled = True
                        txtRPDO14_COBID3.Enabled = True
                        txtRPDO15_COBID3.Enabled = False
                        txtRPDO16_COBID3.Enabled = False

                    ' Index 14 for node 3 leaves only txtRPDO16_COBID3 disabled. Stepping down to
                    ' here from Case 15 changes just that one field.
                    Case 14
                        txtRPDO1_COBID3.Enabled = True
                        txtRPDO2_COBID3.Enabled = True
                        txtRPDO3_COBID3.Enabled = True
                        txtRPDO4_COBID3.Enabled = True
                        txtRPDO5_COBID3.Enabled = True
                        txtRPDO6_COBID3.Enabled = True
                        txtRPDO7_COBID3.Enabled = True
                        txtRPDO8_COBID3.Enabled = True
                        txtRPDO9_COBID3.Enabled = True
                        txtRPDO10_COBID3.Enabled = True
                        txtRPDO11_COBID3.Enabled = True
                        txtRPDO12_COBID3.Enabled = True
                        txtRPDO13_COBID3.Enabled = True
                        txtRPDO14_COBID3.Enabled = True
                        txtRPDO15_COBID3.Enabled = True
                        txtRPDO16_COBID3.Enabled = False

                    ' Index 15 for node 3 enables all sixteen COBID3 fields.
                    Case 15
                        ' Every COBID3 field is enabled after this branch. A move to any lower
                        ' index then disables the fields above the new quantity. For example,
                        ' index 0 disables the fifteen fields 2 to 16.
                        txtRPDO1_COBID3.Enabled = True
                        txtRPDO2_COBID3.Enabled = True
                        txtRPDO3_COBID3.Enabled = True
                        txtRPDO4_COBID3.Enabled = True
                        txtRPDO5_COBID3.Enabled = True
                        txtRPDO6_COBID3.Enabled = True
                        txtRPDO7_COBID3.Enabled = True
                        txtRPDO8_COBID3.Enabled = True
                        txtRPDO9_COBID3.Enabled = True
                        txtRPDO10_COBID3.Enabled = True
                        txtRPDO11_COBID3.Enabled = True
                        txtRPDO12_COBID3.Enabled = True
                        txtRPDO13_COBID3.Enabled = True
                        txtRPDO14_COBID3.Enabled = True
                        txtRPDO15_COBID3.Enabled = True
                        txtRPDO16_COBID3.Enabled = True
                End Select

            ' Node 4 block, using the COBID4 suffix. It is the last Case of the outer Select. A
            ' combo box added to the Handles list without its own Case here would be ignored
            ' silently.
            Case "cmbRPDO_QTY4"

                ' VB resolves late-bound member names without regard to case, so sender.name finds
                ' the control's Name property even though it is written in lower case. The outer
                ' Case strings, however, are compared under the file's Option Compare setting.
                ' Under the default Binary setting that match is case-sensitive, so the strings
                ' must match the control names exactly.
                Select Case sender.SelectedIndex
                    ' Index 0 for node 4 leaves only txtRPDO1_COBID4 enabled.
                    Case 0
                        ' Node 4 at quantity 1 leaves txtRPDO1_COBID4 as the only enabled field
                        ' and disables the other fifteen. The four blocks hold 4 × 16 × 16 = 1024
                        ' assignments in total, and this is the last block.
                        txtRPDO1_COBID4.Enabled = True
                        txtRPDO2_COBID4.Enabled = False
                        txtRPDO3_COBID4.Enabled = False
                        txtRPDO4_COBID4.Enabled = False
                        txtRPDO5_COBID4.Enabled = False
                        txtRPDO6_COBID4.Enabled = False
                        txtRPDO7_COBID4.Enabled = False
                        txtRPDO8_COBID4.Enabled = False
                        txtRPDO9_COBID4.Enabled = False
                        txtRPDO10_COBID4.Enabled = False
                        txtRPDO11_COBID4.Enabled = False
                        txtRPDO12_COBID4.Enabled = False
                        txtRPDO13_COBID4.Enabled = False
                        txtRPDO14_COBID4.Enabled = False
                        txtRPDO15_COBID4.Enabled = False
                        txtRPDO16_COBID4.Enabled = False

                    ' Index 1 for node 4 gives two enabled and fourteen disabled fields. Moving
                    ' from here to index 0 changes only txtRPDO2_COBID4.
                    Case 1
                        txtRPDO1_COBID4.Enabled = True
                        txtRPDO2_COBID4.Enabled = True
                        txtRPDO3_COBID4.Enabled = False
                        txtRPDO4_COBID4.Enabled = False
                        txtRPDO5_COBID4.Enabled = False
                        txtRPDO6_COBID4.Enabled = False
                        txtRPDO7_COBID4.Enabled = False
                        txtRPDO8_COBID4.Enabled = False
                        txtRPDO9_COBID4.Enabled = False
                        txtRPDO10_COBID4.Enabled = False
                        txtRPDO11_COBID4.Enabled = False
                        txtRPDO12_COBID4.Enabled = False
                        txtRPDO13_COBID4.Enabled = False
                        txtRPDO14_COBID4.Enabled = False
                        txtRPDO15_COBID4.Enabled = False
                        txtRPDO16_COBID4.Enabled = False

                    ' Index 2 for node 4 gives three enabled and thirteen disabled fields, with
                    ' txtRPDO4_COBID4 as the first False line.
                    Case 2
                        txtRPDO1_COBID4.Enabled = True
                        txtRPDO2_COBID4.Enabled = True
                        txtRPDO3_COBID4.Enabled = True
                        txtRPDO4_COBID4.Enabled = False
                        txtRPDO5_COBID4.Enabled = False
                        txtRPDO6_COBID4.Enabled = False
                        txtRPDO7_COBID4.Enabled = False
                        txtRPDO8_COBID4.Enabled = False
                        txtRPDO9_COBID4.Enabled = False
                        txtRPDO10_COBID4.Enabled = False
                        txtRPDO11_COBID4.Enabled = False
                        txtRPDO12_COBID4.Enabled = False
                        txtRPDO13_COBID4.Enabled = False
                        txtRPDO14_COBID4.Enabled = False
                        txtRPDO15_COBID4.Enabled = False
                        txtRPDO16_COBID4.Enabled = False

                    ' Index 3 for node 4 gives a quantity of 4 and disables the twelve fields 5 to
                    ' 16. With the four nodes at quantities 3, 16, 1 and 8, the disabled totals
                    ' are 13, 0, 15 and 8, so 36 of the 64 fields are greyed out.
                    Case 3
                        txtRPDO1_COBID4.Enabled = True
                        txtRPDO2_COBID4.Enabled = True
                        txtRPDO3_COBID4.Enabled = True
                        txtRPDO4_COBID4.Enabled = True
                        txtRPDO5_COBID4.Enabled = False
                        txtRPDO6_COBID4.Enabled = False
                        txtRPDO7_COBID4.Enabled = False
                        txtRPDO8_COBID4.Enabled = False
                        txtRPDO9_COBID4.Enabled = False
                        txtRPDO10_COBID4.Enabled = False
                        txtRPDO11_COBID4.Enabled = False
                        txtRPDO12_COBID4.Enabled = False
                        txtRPDO13_COBID4.Enabled = False
                        txtRPDO14_COBID4.Enabled = False
                        txtRPDO15_COBID4.Enabled = False
                        txtRPDO16_COBID4.Enabled = False

                    ' Index 4 for node 4 gives five enabled and eleven disabled fields.
                    Case 4
                        txtRPDO1_COBID4.Enabled = True
                        txtRPDO2_COBID4.Enabled = True
                        txtRPDO3_COBID4.Enabled = True
                        txtRPDO4_COBID4.Enabled = True
                        txtRPDO5_COBID4.Enabled = True
                        txtRPDO6_COBID4.Enabled = False
                        txtRPDO7_COBID4.Enabled = False
                        txtRPDO8_COBID4.Enabled = False
                        txtRPDO9_COBID4.Enabled = False
                        txtRPDO10_COBID4.Enabled = False
                        txtRPDO11_COBID4.Enabled = False
                        txtRPDO12_COBID4.Enabled = False
                        txtRPDO13_COBID4.Enabled = False
                        txtRPDO14_COBID4.Enabled = False
                        txtRPDO15_COBID4.Enabled = False
                        txtRPDO16_COBID4.Enabled = False

                    ' Index 5 for node 4 gives six enabled and ten disabled fields. Raising the
                    ' quantity from here to 9, which is index 8, would flip fields 7, 8 and 9 to
                    ' True, three lines changing value.
                    Case 5
                        txtRPDO1_COBID4.Enabled = True
                        txtRPDO2_COBID4.Enabled = True
                        txtRPDO3_COBID4.Enabled = True
                        txtRPDO4_COBID4.Enabled = True
                        txtRPDO5_COBID4.Enabled = True
                        txtRPDO6_COBID4.Enabled = True
                        txtRPDO7_COBID4.Enabled = False
                        txtRPDO8_COBID4.Enabled = False
                        txtRPDO9_COBID4.Enabled = False
                        txtRPDO10_COBID4.Enabled = False
                        txtRPDO11_COBID4.Enabled = False
                        txtRPDO12_COBID4.Enabled = False
                        txtRPDO13_COBID4.Enabled = False
                        txtRPDO14_COBID4.Enabled = False
                        txtRPDO15_COBID4.Enabled = False
                        txtRPDO16_COBID4.Enabled = False

                    ' Index 6 for node 4 gives seven enabled and nine disabled fields.
                    Case 6
                        txtRPDO1_COBID4.Enabled = True
                        txtRPDO2_COBID4.Enabled = True
                        txtRPDO3_COBID4.Enabled = True
                        txtRPDO4_COBID4.Enabled = True
                        txtRPDO5_COBID4.Enabled = True
                        txtRPDO6_COBID4.Enabled = True
                        txtRPDO7_COBID4.Enabled = True
                        txtRPDO8_COBID4.Enabled = False
                        txtRPDO9_COBID4.Enabled = False
                        txtRPDO10_COBID4.Enabled = False
                        txtRPDO11_COBID4.Enabled = False
                        txtRPDO12_COBID4.Enabled = False
                        txtRPDO13_COBID4.Enabled = False
                        txtRPDO14_COBID4.Enabled = False
                        txtRPDO15_COBID4.Enabled = False
                        txtRPDO16_COBID4.Enabled = False

                    ' Index 7 for node 4 gives eight enabled and eight disabled fields.
                    ' txtRPDO9_COBID4 is the first False line.
                    Case 7
                        txtRPDO1_COBID4.Enabled = True
                        txtRPDO2_COBID4.Enabled = True
                        txtRPDO3_COBID4.Enabled = True
                        txtRPDO4_COBID4.Enabled = True
                        txtRPDO5_COBID4.Enabled = True
                        txtRPDO6_COBID4.Enabled = True
                        txtRPDO7_COBID4.Enabled = True
                        txtRPDO8_COBID4.Enabled = True
                        txtRPDO9_COBID4.Enabled = False
                        txtRPDO10_COBID4.Enabled = False
                        txtRPDO11_COBID4.Enabled = False
                        txtRPDO12_COBID4.Enabled = False
                        txtRPDO13_COBID4.Enabled = False
                        txtRPDO14_COBID4.Enabled = False
                        txtRPDO15_COBID4.Enabled = False
                        txtRPDO16_COBID4.Enabled = False

                    ' Index 8 for node 4 gives nine enabled and seven disabled fields.
                    Case 8
                        txtRPDO1_COBID4.Enabled = True
                        txtRPDO2_COBID4.Enabled = True
                        txtRPDO3_COBID4.Enabled = True
                        txtRPDO4_COBID4.Enabled = True
                        txtRPDO5_COBID4.Enabled = True
                        txtRPDO6_COBID4.Enabled = True
                        txtRPDO7_COBID4.Enabled = True
                        txtRPDO8_COBID4.Enabled = True
                        txtRPDO9_COBID4.Enabled = True
                        txtRPDO10_COBID4.Enabled = False
                        txtRPDO11_COBID4.Enabled = False
                        txtRPDO12_COBID4.Enabled = False
                        txtRPDO13_COBID4.Enabled = False
                        txtRPDO14_COBID4.Enabled = False
                        txtRPDO15_COBID4.Enabled = False
                        txtRPDO16_COBID4.Enabled = False

                    ' Index 9 for node 4 gives a quantity of 10 and disables six fields, 11 to 16.
                    Case 9
                        txtRPDO1_COBID4.Enabled = True
                        txtRPDO2_COBID4.Enabled = True
                        txtRPDO3_COBID4.Enabled = True
                        txtRPDO4_COBID4.Enabled = True
                        txtRPDO5_COBID4.Enabled = True
                        txtRPDO6_COBID4.Enabled = True
                        txtRPDO7_COBID4.Enabled = True
                        txtRPDO8_COBID4.Enabled = True
                        txtRPDO9_COBID4.Enabled = True
                        txtRPDO10_COBID4.Enabled = True
                        txtRPDO11_COBID4.Enabled = False
                        txtRPDO12_COBID4.Enabled = False
                        txtRPDO13_COBID4.Enabled = False
                        txtRPDO14_COBID4.Enabled = False
                        txtRPDO15_COBID4.Enabled = False
                        txtRPDO16_COBID4.Enabled = False

                    ' Index 10 for node 4 gives eleven enabled and five disabled fields.
                    Case 10
                        txtRPDO1_COBID4.Enabled = True
                        txtRPDO2_COBID4.Enabled = True
                        txtRPDO3_COBID4.Enabled = True
                        txtRPDO4_COBID4.Enabled = True
                        txtRPDO5_COBID4.Enabled = True
                        txtRPDO6_COBID4.Enabled = True
                        txtRPDO7_COBID4.Enabled = True
                        txtRPDO8_COBID4.Enabled = True
                        txtRPDO9_COBID4.Enabled = True
                        txtRPDO10_COBID4.Enabled = True
                        txtRPDO11_COBID4.Enabled = True
                        txtRPDO12_COBID4.Enabled = False
                        txtRPDO13_COBID4.Enabled = False
                        txtRPDO14_COBID4.Enabled = False
                        txtRPDO15_COBID4.Enabled = False
                        txtRPDO16_COBID4.Enabled = False

                    ' Index 11 for node 4 gives twelve enabled and four disabled fields.
                    Case 11
                        txtRPDO1_COBID4.Enabled = True
                        txtRPDO2_COBID4.Enabled = True
                        txtRPDO3_COBID4.Enabled = True
                        txtRPDO4_COBID4.Enabled = True
                        txtRPDO5_COBID4.Enabled = True
                        txtRPDO6_COBID4.Enabled = True
                        txtRPDO7_COBID4.Enabled = True
                        txtRPDO8_COBID4.Enabled = True
                        txtRPDO9_COBID4.Enabled = True
                        txtRPDO10_COBID4.Enabled = True
                        txtRPDO11_COBID4.Enabled = True
                        txtRPDO12_COBID4.Enabled = True
                        txtRPDO13_COBID4.Enabled = False
                        txtRPDO14_COBID4.Enabled = False
                        txtRPDO15_COBID4.Enabled = False
                        txtRPDO16_COBID4.Enabled = False

                    ' Index 12 for node 4 gives thirteen enabled and three disabled fields.
                    Case 12
                        txtRPDO1_COBID4.Enabled = True
                        txtRPDO2_COBID4.Enabled = True
                        txtRPDO3_COBID4.Enabled = True
                        txtRPDO4_COBID4.Enabled = True
                        txtRPDO5_COBID4.Enabled = True
                        txtRPDO6_COBID4.Enabled = True
                        txtRPDO7_COBID4.Enabled = True
                        txtRPDO8_COBID4.Enabled = True
                        txtRPDO9_COBID4.Enabled = True
                        txtRPDO10_COBID4.Enabled = True
                        txtRPDO11_COBID4.Enabled = True
                        txtRPDO12_COBID4.Enabled = True
                        txtRPDO13_COBID4.Enabled = True
                        txtRPDO14_COBID4.Enabled = False
                        txtRPDO15_COBID4.Enabled = False
                        txtRPDO16_COBID4.Enabled = False

                    ' Index 13 for node 4 gives fourteen enabled fields and disables fields 15 and
                    ' 16.
                    Case 13
                        txtRPDO1_COBID4.Enabled = True
                        txtRPDO2_COBID4.Enabled = True
                        txtRPDO3_COBID4.Enabled = True
                        txtRPDO4_COBID4.Enabled = True
                        txtRPDO5_COBID4.Enabled = True
                        txtRPDO6_COBID4.Enabled = True
                        txtRPDO7_COBID4.Enabled = True
                        txtRPDO8_COBID4.Enabled = True
                        txtRPDO9_COBID4.Enabled = True
                        txtRPDO10_COBID4.Enabled = True
                        txtRPDO11_COBID4.Enabled = True
                        txtRPDO12_COBID4.Enabled = True
                        txtRPDO13_COBID4.Enabled = True
                        txtRPDO14_COBID4.Enabled = True
                        txtRPDO15_COBID4.Enabled = False
                        txtRPDO16_COBID4.Enabled = False


                    ' Index 14 for node 4 disables only txtRPDO16_COBID4.
                    Case 14
                        txtRPDO1_COBID4.Enabled = True
                        txtRPDO2_COBID4.Enabled = True
                        txtRPDO3_COBID4.Enabled = True
                        txtRPDO4_COBID4.Enabled = True
                        txtRPDO5_COBID4.Enabled = True
                        txtRPDO6_COBID4.Enabled = True
                        txtRPDO7_COBID4.Enabled = True
                        txtRPDO8_COBID4.Enabled = True
                        txtRPDO9_COBID4.Enabled = True
                        txtRPDO10_COBID4.Enabled = True
                        txtRPDO11_COBID4.Enabled = True
                        txtRPDO12_COBID4.Enabled = True
                        txtRPDO13_COBID4.Enabled = True
                        txtRPDO14_COBID4.Enabled = True
                        txtRPDO15_COBID4.Enabled = True
                        txtRPDO16_COBID4.Enabled = False

                    ' Index 15 for node 4 enables all sixteen COBID4 fields. This is the last
                    ' reachable case of the handler.
                    Case 15
                        ' After these sixteen True lines, the inner and outer End Select close and
                        ' the Sub returns. Nothing else in the handler depends on which node or
                        ' index was chosen.
                        txtRPDO1_COBID4.Enabled = True
                        txtRPDO2_COBID4.Enabled = True
                        txtRPDO3_COBID4.Enabled = True
                        txtRPDO4_COBID4.Enabled = True
                        txtRPDO5_COBID4.Enabled = True
                        txtRPDO6_COBID4.Enabled = True
                        txtRPDO7_COBID4.Enabled = True
                        txtRPDO8_COBID4.Enabled = True
                        txtRPDO9_COBID4.Enabled = True
                        txtRPDO10_COBID4.Enabled = True
                        txtRPDO11_COBID4.Enabled = True
                        txtRPDO12_COBID4.Enabled = True
                        txtRPDO13_COBID4.Enabled = True
                        txtRPDO14_COBID4.Enabled = True
                        txtRPDO15_COBID4.Enabled = True
                        txtRPDO16_COBID4.Enabled = True

                End Select

        End Select
    End Sub

End Class
