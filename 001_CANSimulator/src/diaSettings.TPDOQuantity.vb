' Keeps four columns of TPDO settings on the settings dialog in step with four quantity combo
' boxes. When a quantity is picked, the COB-ID text box and HW check box of each TPDO numbered up
' to that quantity are enabled, and those numbered above it are disabled. One handler serves all
' four combo boxes. It first branches on the sender's Name to pick the column whose control names
' end in the same digit, then on SelectedIndex to pick the quantity. Every branch rewrites all 32
' controls of its column, so the result depends only on the current selection, and only Enabled is
' touched, never the text or the tick.
Imports System.Globalization.CultureInfo

Partial Public Class diaSettings
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs whenever any of the four quantity combo boxes changes SelectedIndex. In Windows Forms
    ''' that includes changes made from code, such as a stored quantity being put back into the box,
    ''' as well as picks made by the user. Sender is typed Object, so sender.name and
    ''' sender.SelectedIndex are late-bound and resolved at run time, which needs Option Strict Off
    ''' for this file. VB member lookup ignores case, so name reaches Control.Name. A combo box
    ''' added to the Handles list also needs its own Case below, or its events fall through with no
    ''' effect.
    ''' </summary>
    Private Sub cmbTPDO_QTY_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbTPDO_QTY1.SelectedIndexChanged, cmbTPDO_QTY4.SelectedIndexChanged, cmbTPDO_QTY3.SelectedIndexChanged, cmbTPDO_QTY2.SelectedIndexChanged

        ' The four string literals below must equal each combo box's Name property at run time.
        ' Renaming a combo box keeps the event wired through Handles but does not change these
        ' literals, so the renamed box would still raise the event, match no Case and leave its
        ' column frozen. The comparison follows the project's Option Compare setting, which
        ' compares case-sensitively under the default Binary mode. The outer Select has no Case
        ' Else, so an unmatched name is simply ignored.
        Select Case (sender.name)

            ' Column 1 branch: it writes only controls whose names end in COBID1 or HW1. Picking a
            ' quantity in this combo box therefore never changes columns 2 to 4, and each column's
            ' quantity is held independently of the others. Within the branch, the inner Select
            ' chooses one of sixteen fixed patterns from the index alone.
            Case "cmbTPDO_QTY1"

                ' SelectedIndex is zero-based, so the quantity is SelectedIndex + 1, and the
                ' mapping holds only while the combo box lists its sixteen choices in ascending
                ' order. An index of -1 matches no Case and leaves every control in the column in
                ' the state it already had; such an index is raised when the selection is cleared.
                ' Any index above 15 behaves the same way.
                Select Case (sender.SelectedIndex)

                    ' Index 0 gives the smallest quantity. One text box and one check box stay on
                    ' and fifteen of each go off, so 2 of the column's 32 controls remain usable.
                    ' This is the only column-1 branch that disables the TPDO2 pair, which moving
                    ' up to index 1 turns back on.
                    Case 0 'TPDO QTY = 1 ---> Enable COB-ID HWs of TPDO1 Only

                        ' Each case assigns all sixteen text boxes explicitly, True for TPDO
                        ' numbers up to the quantity and False above it, rather than touching only
                        ' the ones that change. That makes the outcome independent of the previous
                        ' selection. Jumping straight from index 15 to index 0 still turns off
                        ' TPDO2 to TPDO16 in one pass, and re-selecting the same index leaves
                        ' nothing different.
                        txtTPDO1_COBID1.Enabled = True
                        txtTPDO2_COBID1.Enabled = False
                        txtTPDO3_COBID1.Enabled = False
                        txtTPDO4_COBID1.Enabled = False
                        txtTPDO5_COBID1.Enabled = False
                        txtTPDO6_COBID1.Enabled = False
                        txtTPDO7_COBID1.Enabled = False
                        txtTPDO8_COBID1.Enabled = False
                        txtTPDO9_COBID1.Enabled = False
                        txtTPDO10_COBID1.Enabled = False
                        txtTPDO11_COBID1.Enabled = False
                        txtTPDO12_COBID1.Enabled = False
                        txtTPDO13_COBID1.Enabled = False
                        txtTPDO14_COBID1.Enabled = False
                        txtTPDO15_COBID1.Enabled = False
                        txtTPDO16_COBID1.Enabled = False

                        ' The check-box half repeats the text-box half row for row, so the two
                        ' halves must be edited together. If a row's value is changed in one half
                        ' only, that TPDO's COB-ID box and its HW check box end up in different
                        ' enabled states. Disabling a check box leaves its Checked value as it
                        ' was, so a tick on a TPDO that is no longer counted is kept and reappears
                        ' when the quantity grows again.
                        chkTPDO1_HW1.Enabled = True
                        chkTPDO2_HW1.Enabled = False
                        chkTPDO3_HW1.Enabled = False
                        chkTPDO4_HW1.Enabled = False
                        chkTPDO5_HW1.Enabled = False
                        chkTPDO6_HW1.Enabled = False
                        chkTPDO7_HW1.Enabled = False
                        chkTPDO8_HW1.Enabled = False
                        chkTPDO9_HW1.Enabled = False
                        chkTPDO10_HW1.Enabled = False
                        chkTPDO11_HW1.Enabled = False
                        chkTPDO12_HW1.Enabled = False
                        chkTPDO13_HW1.Enabled = False
                        chkTPDO14_HW1.Enabled = False
                        chkTPDO15_HW1.Enabled = False
                        chkTPDO16_HW1.Enabled = False

                    ' Quantity 2: two pairs are enabled and fourteen disabled, so 4 of the 32
                    ' controls are on. The boundary sits between TPDO2, the last row set True, and
                    ' TPDO3, the first row set False. Each later case moves that boundary down by
                    ' exactly one row, which is how every case below can be checked against its
                    ' neighbour.
                    Case 1 'TPDO QTY = 2 ---> Enable COB-ID HWs of TPDO1 and TPDO2

                        txtTPDO1_COBID1.Enabled = True
                        txtTPDO2_COBID1.Enabled = True
                        txtTPDO3_COBID1.Enabled = False
                        txtTPDO4_COBID1.Enabled = False
                        txtTPDO5_COBID1.Enabled = False
                        txtTPDO6_COBID1.Enabled = False
                        txtTPDO7_COBID1.Enabled = False
                        txtTPDO8_COBID1.Enabled = False
                        txtTPDO9_COBID1.Enabled = False
                        txtTPDO10_COBID1.Enabled = False
                        txtTPDO11_COBID1.Enabled = False
                        txtTPDO12_COBID1.Enabled = False
                        txtTPDO13_COBID1.Enabled = False
                        txtTPDO14_COBID1.Enabled = False
                        txtTPDO15_COBID1.Enabled = False
                        txtTPDO16_COBID1.Enabled = False

                        chkTPDO1_HW1.Enabled = True
                        chkTPDO2_HW1.Enabled = True
                        chkTPDO3_HW1.Enabled = False
                        chkTPDO4_HW1.Enabled = False
                        chkTPDO5_HW1.Enabled = False
                        chkTPDO6_HW1.Enabled = False
                        chkTPDO7_HW1.Enabled = False
                        chkTPDO8_HW1.Enabled = False
                        chkTPDO9_HW1.Enabled = False
                        chkTPDO10_HW1.Enabled = False
                        chkTPDO11_HW1.Enabled = False
                        chkTPDO12_HW1.Enabled = False
                        chkTPDO13_HW1.Enabled = False
                        chkTPDO14_HW1.Enabled = False
                        chkTPDO15_HW1.Enabled = False
                        chkTPDO16_HW1.Enabled = False

                    ' Index 2 gives quantity 3, with 3 + 3 controls on and 13 + 13 off. Compared
                    ' with index 1, only the TPDO3 text box and check box differ. Stepping the
                    ' combo box up or down by one between these two choices therefore changes the
                    ' enabled state of just that one pair.
                    Case 2 'TPDO QTY = 3 ---> Enable COB-ID HWs of TPDO1 and TPDO2 and TPDO3

                        txtTPDO1_COBID1.Enabled = True
                        txtTPDO2_COBID1.Enabled = True
                        txtTPDO3_COBID1.Enabled = True
                        txtTPDO4_COBID1.Enabled = False
                        txtTPDO5_COBID1.Enabled = False
                        txtTPDO6_COBID1.Enabled = False
                        txtTPDO7_COBID1.Enabled = False
                        txtTPDO8_COBID1.Enabled = False
                        txtTPDO9_COBID1.Enabled = False
                        txtTPDO10_COBID1.Enabled = False
                        txtTPDO11_COBID1.Enabled = False
                        txtTPDO12_COBID1.Enabled = False
                        txtTPDO13_COBID1.Enabled = False
                        txtTPDO14_COBID1.Enabled = False
                        txtTPDO15_COBID1.Enabled = False
                        txtTPDO16_COBID1.Enabled = False

                        chkTPDO1_HW1.Enabled = True
                        chkTPDO2_HW1.Enabled = True
                        chkTPDO3_HW1.Enabled = True
                        chkTPDO4_HW1.Enabled = False
                        chkTPDO5_HW1.Enabled = False
                        chkTPDO6_HW1.Enabled = False
                        chkTPDO7_HW1.Enabled = False
                        chkTPDO8_HW1.Enabled = False
                        chkTPDO9_HW1.Enabled = False
                        chkTPDO10_HW1.Enabled = False
                        chkTPDO11_HW1.Enabled = False
                        chkTPDO12_HW1.Enabled = False
                        chkTPDO13_HW1.Enabled = False
                        chkTPDO14_HW1.Enabled = False
                        chkTPDO15_HW1.Enabled = False
                        chkTPDO16_HW1.Enabled = False

                    ' Index 3, quantity 4: rows TPDO1 to TPDO4 are on, 8 controls in all, and the
                    ' other 24 are off. The first False assignment in each half falls on TPDO5,
                    ' which is the index plus 2. That offset holds in every case of every column.
                    Case 3 'TPDO QTY = 4 ---> Enable COB-ID HWs of TPDO1 and TPDO2 and TPDO3 and TPDO4

                        txtTPDO1_COBID1.Enabled = True
                        txtTPDO2_COBID1.Enabled = True
                        txtTPDO3_COBID1.Enabled = True
                        txtTPDO4_COBID1.Enabled = True
                        txtTPDO5_COBID1.Enabled = False
                        txtTPDO6_COBID1.Enabled = False
                        txtTPDO7_COBID1.Enabled = False
                        txtTPDO8_COBID1.Enabled = False
                        txtTPDO9_COBID1.Enabled = False
                        txtTPDO10_COBID1.Enabled = False
                        txtTPDO11_COBID1.Enabled = False
                        txtTPDO12_COBID1.Enabled = False
                        txtTPDO13_COBID1.Enabled = False
                        txtTPDO14_COBID1.Enabled = False
                        txtTPDO15_COBID1.Enabled = False
                        txtTPDO16_COBID1.Enabled = False

                        chkTPDO1_HW1.Enabled = True
                        chkTPDO2_HW1.Enabled = True
                        chkTPDO3_HW1.Enabled = True
                        chkTPDO4_HW1.Enabled = True
                        chkTPDO5_HW1.Enabled = False
                        chkTPDO6_HW1.Enabled = False
                        chkTPDO7_HW1.Enabled = False
                        chkTPDO8_HW1.Enabled = False
                        chkTPDO9_HW1.Enabled = False
                        chkTPDO10_HW1.Enabled = False
                        chkTPDO11_HW1.Enabled = False
                        chkTPDO12_HW1.Enabled = False
                        chkTPDO13_HW1.Enabled = False
                        chkTPDO14_HW1.Enabled = False
                        chkTPDO15_HW1.Enabled = False
                        chkTPDO16_HW1.Enabled = False

                    ' Index 4, quantity 5: 10 controls on and 22 off. Worked from the index, the
                    ' last enabled row is 4 + 1 = 5 and the disabled row count is 16 - 5 = 11.
                    ' This matches the eleven False lines in each half, TPDO6 through TPDO16.
                    Case 4 'TPDO QTY = 5 ---> Enable COB-ID HWs of TPDO1 and TPDO2 and TPDO3 and TPDO4 and TPDO5

                        txtTPDO1_COBID1.Enabled = True
                        txtTPDO2_COBID1.Enabled = True
                        txtTPDO3_COBID1.Enabled = True
                        txtTPDO4_COBID1.Enabled = True
                        txtTPDO5_COBID1.Enabled = True
                        txtTPDO6_COBID1.Enabled = False
                        txtTPDO7_COBID1.Enabled = False
                        txtTPDO8_COBID1.Enabled = False
                        txtTPDO9_COBID1.Enabled = False
                        txtTPDO10_COBID1.Enabled = False
                        txtTPDO11_COBID1.Enabled = False
                        txtTPDO12_COBID1.Enabled = False
                        txtTPDO13_COBID1.Enabled = False
                        txtTPDO14_COBID1.Enabled = False
                        txtTPDO15_COBID1.Enabled = False
                        txtTPDO16_COBID1.Enabled = False

                        chkTPDO1_HW1.Enabled = True
                        chkTPDO2_HW1.Enabled = True
                        chkTPDO3_HW1.Enabled = True
                        chkTPDO4_HW1.Enabled = True
                        chkTPDO5_HW1.Enabled = True
                        chkTPDO6_HW1.Enabled = False
                        chkTPDO7_HW1.Enabled = False
                        chkTPDO8_HW1.Enabled = False
                        chkTPDO9_HW1.Enabled = False
                        chkTPDO10_HW1.Enabled = False
                        chkTPDO11_HW1.Enabled = False
                        chkTPDO12_HW1.Enabled = False
                        chkTPDO13_HW1.Enabled = False
                        chkTPDO14_HW1.Enabled = False
                        chkTPDO15_HW1.Enabled = False
                        chkTPDO16_HW1.Enabled = False

                    ' Index 5, quantity 6: 12 of the 32 controls are enabled. Choosing this from
                    ' index 9 disables TPDO7 through TPDO10, four pairs at once. That happens
                    ' because all rows are rewritten regardless of where the selection came from.
                    Case 5 'TPDO QTY = 6 ---> Enable COB-ID HWs of TPDO1 and TPDO2 and TPDO3 and TPDO4 and TPDO5 and TPDO6

                        txtTPDO1_COBID1.Enabled = True
                        txtTPDO2_COBID1.Enabled = True
                        txtTPDO3_COBID1.Enabled = True
                        txtTPDO4_COBID1.Enabled = True
                        txtTPDO5_COBID1.Enabled = True
                        txtTPDO6_COBID1.Enabled = True
                        txtTPDO7_COBID1.Enabled = False
                        txtTPDO8_COBID1.Enabled = False
                        txtTPDO9_COBID1.Enabled = False
                        txtTPDO10_COBID1.Enabled = False
                        txtTPDO11_COBID1.Enabled = False
                        txtTPDO12_COBID1.Enabled = False
                        txtTPDO13_COBID1.Enabled = False
                        txtTPDO14_COBID1.Enabled = False
                        txtTPDO15_COBID1.Enabled = False
                        txtTPDO16_COBID1.Enabled = False

                        chkTPDO1_HW1.Enabled = True
                        chkTPDO2_HW1.Enabled = True
                        chkTPDO3_HW1.Enabled = True
                        chkTPDO4_HW1.Enabled = True
                        chkTPDO5_HW1.Enabled = True
                        chkTPDO6_HW1.Enabled = True
                        chkTPDO7_HW1.Enabled = False
                        chkTPDO8_HW1.Enabled = False
                        chkTPDO9_HW1.Enabled = False
                        chkTPDO10_HW1.Enabled = False
                        chkTPDO11_HW1.Enabled = False
                        chkTPDO12_HW1.Enabled = False
                        chkTPDO13_HW1.Enabled = False
                        chkTPDO14_HW1.Enabled = False
                        chkTPDO15_HW1.Enabled = False
                        chkTPDO16_HW1.Enabled = False

                    ' Index 6, quantity 7: seven text boxes and seven check boxes on, nine of each
                    ' off, 14 enabled controls in total. TPDO8 is the first row turned off here.
                    ' It is also the row that moving up to index 7 would turn on.
                    Case 6 'TPDO QTY = 7 ---> Enable COB-ID HWs of TPDO1 and TPDO2 and TPDO3 and TPDO4 and TPDO5 and TPDO6 and TPDO7

                        txtTPDO1_COBID1.Enabled = True
                        txtTPDO2_COBID1.Enabled = True
                        txtTPDO3_COBID1.Enabled = True
                        txtTPDO4_COBID1.Enabled = True
                        txtTPDO5_COBID1.Enabled = True
                        txtTPDO6_COBID1.Enabled = True
                        txtTPDO7_COBID1.Enabled = True
                        txtTPDO8_COBID1.Enabled = False
                        txtTPDO9_COBID1.Enabled = False
                        txtTPDO10_COBID1.Enabled = False
                        txtTPDO11_COBID1.Enabled = False
                        txtTPDO12_COBID1.Enabled = False
                        txtTPDO13_COBID1.Enabled = False
                        txtTPDO14_COBID1.Enabled = False
                        txtTPDO15_COBID1.Enabled = False
                        txtTPDO16_COBID1.Enabled = False

                        chkTPDO1_HW1.Enabled = True
                        chkTPDO2_HW1.Enabled = True
                        chkTPDO3_HW1.Enabled = True
                        chkTPDO4_HW1.Enabled = True
                        chkTPDO5_HW1.Enabled = True
                        chkTPDO6_HW1.Enabled = True
                        chkTPDO7_HW1.Enabled = True
                        chkTPDO8_HW1.Enabled = False
                        chkTPDO9_HW1.Enabled = False
                        chkTPDO10_HW1.Enabled = False
                        chkTPDO11_HW1.Enabled = False
                        chkTPDO12_HW1.Enabled = False
                        chkTPDO13_HW1.Enabled = False
                        chkTPDO14_HW1.Enabled = False
                        chkTPDO15_HW1.Enabled = False
                        chkTPDO16_HW1.Enabled = False

                    ' Index 7, quantity 8: the column splits evenly, with rows TPDO1 to TPDO8 on
                    ' and TPDO9 to TPDO16 off. Exactly 16 of the 32 controls are enabled.
                    Case 7 'TPDO QTY = 8 ---> Enable COB-ID HWs of TPDO1 and TPDO2 and TPDO3 and TPDO4 and TPDO5 and TPDO6 and TPDO7 and TPDO8

                        txtTPDO1_COBID1.Enabled = True
                        txtTPDO2_COBID1.Enabled = True
                        txtTPDO3_COBID1.Enabled = True
                        txtTPDO4_COBID1.Enabled = True
                        txtTPDO5_COBID1.Enabled = True
                        txtTPDO6_COBID1.Enabled = True
                        txtTPDO7_COBID1.Enabled = True
                        txtTPDO8_COBID1.Enabled = True
                        txtTPDO9_COBID1.Enabled = False
                        txtTPDO10_COBID1.Enabled = False
                        txtTPDO11_COBID1.Enabled = False
                        txtTPDO12_COBID1.Enabled = False
                        txtTPDO13_COBID1.Enabled = False
                        txtTPDO14_COBID1.Enabled = False
                        txtTPDO15_COBID1.Enabled = False
                        txtTPDO16_COBID1.Enabled = False

                        chkTPDO1_HW1.Enabled = True
                        chkTPDO2_HW1.Enabled = True
                        chkTPDO3_HW1.Enabled = True
                        chkTPDO4_HW1.Enabled = True
                        chkTPDO5_HW1.Enabled = True
                        chkTPDO6_HW1.Enabled = True
                        chkTPDO7_HW1.Enabled = True
                        chkTPDO8_HW1.Enabled = True
                        chkTPDO9_HW1.Enabled = False
                        chkTPDO10_HW1.Enabled = False
                        chkTPDO11_HW1.Enabled = False
                        chkTPDO12_HW1.Enabled = False
                        chkTPDO13_HW1.Enabled = False
                        chkTPDO14_HW1.Enabled = False
                        chkTPDO15_HW1.Enabled = False
                        chkTPDO16_HW1.Enabled = False

                    ' Index 8, quantity 9: from this index on, more rows are enabled than
                    ' disabled. Nine rows are on and seven off, giving 18 enabled controls and 14
                    ' disabled ones.
                    Case 8 'TPDO QTY = 9 ---> Enable COB-ID HWs of TPDO1 and TPDO2 and TPDO3 and TPDO4 and TPDO5 and TPDO6 and TPDO7 and TPDO8 and TPDO9

                        txtTPDO1_COBID1.Enabled = True
                        txtTPDO2_COBID1.Enabled = True
                        txtTPDO3_COBID1.Enabled = True
                        txtTPDO4_COBID1.Enabled = True
                        txtTPDO5_COBID1.Enabled = True
                        txtTPDO6_COBID1.Enabled = True
                        txtTPDO7_COBID1.Enabled = True
                        txtTPDO8_COBID1.Enabled = True
                        txtTPDO9_COBID1.Enabled = True
                        txtTPDO10_COBID1.Enabled = False
                        txtTPDO11_COBID1.Enabled = False
                        txtTPDO12_COBID1.Enabled = False
                        txtTPDO13_COBID1.Enabled = False
                        txtTPDO14_COBID1.Enabled = False
                        txtTPDO15_COBID1.Enabled = False
                        txtTPDO16_COBID1.Enabled = False

                        chkTPDO1_HW1.Enabled = True
                        chkTPDO2_HW1.Enabled = True
                        chkTPDO3_HW1.Enabled = True
                        chkTPDO4_HW1.Enabled = True
                        chkTPDO5_HW1.Enabled = True
                        chkTPDO6_HW1.Enabled = True
                        chkTPDO7_HW1.Enabled = True
                        chkTPDO8_HW1.Enabled = True
                        chkTPDO9_HW1.Enabled = True
                        chkTPDO10_HW1.Enabled = False
                        chkTPDO11_HW1.Enabled = False
                        chkTPDO12_HW1.Enabled = False
                        chkTPDO13_HW1.Enabled = False
                        chkTPDO14_HW1.Enabled = False
                        chkTPDO15_HW1.Enabled = False
                        chkTPDO16_HW1.Enabled = False

                    ' Index 9, quantity 10: rows TPDO1 to TPDO10 are on and the six rows TPDO11 to
                    ' TPDO16 are off. That leaves 20 controls enabled and 12 disabled in column 1.
                    Case 9 'TPDO QTY = 10 ---> Enable COB-ID HWs of TPDO1 and TPDO2 and TPDO3 and TPDO4 and TPDO5 and TPDO6 and TPDO7 and TPDO8 and TPDO9 and TPDO10

                        txtTPDO1_COBID1.Enabled = True
                        txtTPDO2_COBID1.Enabled = True
                        txtTPDO3_COBID1.Enabled = True
                        txtTPDO4_COBID1.Enabled = True
                        txtTPDO5_COBID1.Enabled = True
                        txtTPDO6_COBID1.Enabled = True
                        txtTPDO7_COBID1.Enabled = True
                        txtTPDO8_COBID1.Enabled = True
                        txtTPDO9_COBID1.Enabled = True
                        txtTPDO10_COBID1.Enabled = True
                        txtTPDO11_COBID1.Enabled = False
                        txtTPDO12_COBID1.Enabled = False
                        txtTPDO13_COBID1.Enabled = False
                        txtTPDO14_COBID1.Enabled = False
                        txtTPDO15_COBID1.Enabled = False
                        txtTPDO16_COBID1.Enabled = False

                        chkTPDO1_HW1.Enabled = True
                        chkTPDO2_HW1.Enabled = True
                        chkTPDO3_HW1.Enabled = True
                        chkTPDO4_HW1.Enabled = True
                        chkTPDO5_HW1.Enabled = True
                        chkTPDO6_HW1.Enabled = True
                        chkTPDO7_HW1.Enabled = True
                        chkTPDO8_HW1.Enabled = True
                        chkTPDO9_HW1.Enabled = True
                        chkTPDO10_HW1.Enabled = True
                        chkTPDO11_HW1.Enabled = False
                        chkTPDO12_HW1.Enabled = False
                        chkTPDO13_HW1.Enabled = False
                        chkTPDO14_HW1.Enabled = False
                        chkTPDO15_HW1.Enabled = False
                        chkTPDO16_HW1.Enabled = False

                    ' Index 10, quantity 11: 22 controls on and 10 off. Stepping up from index 9
                    ' changes only TPDO11's pair, from False to True. Stepping down from index 11
                    ' changes only TPDO12's pair, from True to False.
                    Case 10 'TPDO QTY = 11 ---> Enable COB-ID HWs of TPDO1 and TPDO2 and TPDO3 and TPDO4 and TPDO5 and TPDO6 and TPDO7 and TPDO8 and TPDO9 and TPDO10 and TPDO11

                        txtTPDO1_COBID1.Enabled = True
                        txtTPDO2_COBID1.Enabled = True
                        txtTPDO3_COBID1.Enabled = True
                        txtTPDO4_COBID1.Enabled = True
                        txtTPDO5_COBID1.Enabled = True
                        txtTPDO6_COBID1.Enabled = True
                        txtTPDO7_COBID1.Enabled = True
                        txtTPDO8_COBID1.Enabled = True
                        txtTPDO9_COBID1.Enabled = True
                        txtTPDO10_COBID1.Enabled = True
                        txtTPDO11_COBID1.Enabled = True
                        txtTPDO12_COBID1.Enabled = False
                        txtTPDO13_COBID1.Enabled = False
                        txtTPDO14_COBID1.Enabled = False
                        txtTPDO15_COBID1.Enabled = False
                        txtTPDO16_COBID1.Enabled = False

                        chkTPDO1_HW1.Enabled = True
                        chkTPDO2_HW1.Enabled = True
                        chkTPDO3_HW1.Enabled = True
                        chkTPDO4_HW1.Enabled = True
                        chkTPDO5_HW1.Enabled = True
                        chkTPDO6_HW1.Enabled = True
                        chkTPDO7_HW1.Enabled = True
                        chkTPDO8_HW1.Enabled = True
                        chkTPDO9_HW1.Enabled = True
                        chkTPDO10_HW1.Enabled = True
                        chkTPDO11_HW1.Enabled = True
                        chkTPDO12_HW1.Enabled = False
                        chkTPDO13_HW1.Enabled = False
                        chkTPDO14_HW1.Enabled = False
                        chkTPDO15_HW1.Enabled = False
                        chkTPDO16_HW1.Enabled = False

                    ' Index 11, quantity 12: twelve rows are enabled and the four rows TPDO13 to
                    ' TPDO16 disabled. That gives 24 controls on and 8 off.
                    Case 11 'TPDO QTY = 12 ---> Enable COB-ID HWs of TPDO1 and TPDO2 and TPDO3 and TPDO4 and TPDO5 and TPDO6 and TPDO7 and TPDO8 and TPDO9 and TPDO10 and TPDO11 and TPDO12

                        txtTPDO1_COBID1.Enabled = True
                        txtTPDO2_COBID1.Enabled = True
                        txtTPDO3_COBID1.Enabled = True
                        txtTPDO4_COBID1.Enabled = True
                        txtTPDO5_COBID1.Enabled = True
                        txtTPDO6_COBID1.Enabled = True
                        txtTPDO7_COBID1.Enabled = True
                        txtTPDO8_COBID1.Enabled = True
                        txtTPDO9_COBID1.Enabled = True
                        txtTPDO10_COBID1.Enabled = True
                        txtTPDO11_COBID1.Enabled = True
                        txtTPDO12_COBID1.Enabled = True
                        txtTPDO13_COBID1.Enabled = False
                        txtTPDO14_COBID1.Enabled = False
                        txtTPDO15_COBID1.Enabled = False
                        txtTPDO16_COBID1.Enabled = False

                        chkTPDO1_HW1.Enabled = True
                        chkTPDO2_HW1.Enabled = True
                        chkTPDO3_HW1.Enabled = True
                        chkTPDO4_HW1.Enabled = True
                        chkTPDO5_HW1.Enabled = True
                        chkTPDO6_HW1.Enabled = True
                        chkTPDO7_HW1.Enabled = True
                        chkTPDO8_HW1.Enabled = True
                        chkTPDO9_HW1.Enabled = True
                        chkTPDO10_HW1.Enabled = True
                        chkTPDO11_HW1.Enabled = True
                        chkTPDO12_HW1.Enabled = True
                        chkTPDO13_HW1.Enabled = False
                        chkTPDO14_HW1.Enabled = False
                        chkTPDO15_HW1.Enabled = False
                        chkTPDO16_HW1.Enabled = False

                    ' Index 12, quantity 13: 26 controls are enabled and 6 disabled. The disabled
                    ' ones are the three rows TPDO14 to TPDO16 in each half.
                    Case 12 'TPDO QTY = 13 ---> Enable COB-ID HWs of TPDO1 and TPDO2 and TPDO3 and TPDO4 and TPDO5 and TPDO6 and TPDO7 and TPDO8 and TPDO9 and TPDO10 and TPDO11 and TPDO12 and TPDO13

                        txtTPDO1_COBID1.Enabled = True
                        txtTPDO2_COBID1.Enabled = True
                        txtTPDO3_COBID1.Enabled = True
                        txtTPDO4_COBID1.Enabled = True
                        txtTPDO5_COBID1.Enabled = True
                        txtTPDO6_COBID1.Enabled = True
                        txtTPDO7_COBID1.Enabled = True
                        txtTPDO8_COBID1.Enabled = True
                        txtTPDO9_COBID1.Enabled = True
                        txtTPDO10_COBID1.Enabled = True
                        txtTPDO11_COBID1.Enabled = True
                        txtTPDO12_COBID1.Enabled = True
                        txtTPDO13_COBID1.Enabled = True
                        txtTPDO14_COBID1.Enabled = False
                        txtTPDO15_COBID1.Enabled = False
                        txtTPDO16_COBID1.Enabled = False

                        chkTPDO1_HW1.Enabled = True
                        chkTPDO2_HW1.Enabled = True
                        chkTPDO3_HW1.Enabled = True
                        chkTPDO4_HW1.Enabled = True
                        chkTPDO5_HW1.Enabled = True
                        chkTPDO6_HW1.Enabled = True
                        chkTPDO7_HW1.Enabled = True
                        chkTPDO8_HW1.Enabled = True
                        chkTPDO9_HW1.Enabled = True
                        chkTPDO10_HW1.Enabled = True
                        chkTPDO11_HW1.Enabled = True
                        chkTPDO12_HW1.Enabled = True
                        chkTPDO13_HW1.Enabled = True
                        chkTPDO14_HW1.Enabled = False
                        chkTPDO15_HW1.Enabled = False
                        chkTPDO16_HW1.Enabled = False

                    ' Index 13, quantity 14: only TPDO15 and TPDO16 remain off, four controls in
                    ' all, with the other 28 on.
                    Case 13 'TPDO QTY = 14 ---> Enable COB-ID HWs of TPDO1 and TPDO2 and TPDO3 and TPDO4 and TPDO5 and TPDO6 and TPDO7 and TPDO8 and TPDO9 and TPDO10 and TPDO11 and TPDO12 and TPDO13 and TPDO14

                        txtTPDO1_COBID1.Enabled = True
                        txtTPDO2_COBID1.Enabled = True
                        txtTPDO3_COBID1.Enabled = True
                        txtTPDO4_COBID1.Enabled = True
                        txtTPDO5_COBID1.Enabled = True
                        txtTPDO6_COBID1.Enabled = True
                        txtTPDO7_COBID1.Enabled = True
                        txtTPDO8_COBID1.Enabled = True
                        txtTPDO9_COBID1.Enabled = True
                        txtTPDO10_COBID1.Enabled = True
                        txtTPDO11_COBID1.Enabled = True
                        txtTPDO12_COBID1.Enabled = True
                        txtTPDO13_COBID1.Enabled = True
                        txtTPDO14_COBID1.Enabled = True
                        txtTPDO15_COBID1.Enabled = False
                        txtTPDO16_COBID1.Enabled = False

                        chkTPDO1_HW1.Enabled = True
                        chkTPDO2_HW1.Enabled = True
                        chkTPDO3_HW1.Enabled = True
                        chkTPDO4_HW1.Enabled = True
                        chkTPDO5_HW1.Enabled = True
                        chkTPDO6_HW1.Enabled = True
                        chkTPDO7_HW1.Enabled = True
                        chkTPDO8_HW1.Enabled = True
                        chkTPDO9_HW1.Enabled = True
                        chkTPDO10_HW1.Enabled = True
                        chkTPDO11_HW1.Enabled = True
                        chkTPDO12_HW1.Enabled = True
                        chkTPDO13_HW1.Enabled = True
                        chkTPDO14_HW1.Enabled = True
                        chkTPDO15_HW1.Enabled = False
                        chkTPDO16_HW1.Enabled = False

                    ' Index 14, quantity 15: TPDO16 is the single disabled row. So 30 of the 32
                    ' controls are on, and only the TPDO16 text box and check box are off.
                    Case 14 'TPDO QTY = 15 ---> Enable COB-ID HWs of TPDO1 and TPDO2 and TPDO3 and TPDO4 and TPDO5 and TPDO6 and TPDO7 and TPDO8 and TPDO9 and TPDO10 and TPDO11 and TPDO12 and TPDO13 and TPDO14 and TPDO15

                        txtTPDO1_COBID1.Enabled = True
                        txtTPDO2_COBID1.Enabled = True
                        txtTPDO3_COBID1.Enabled = True
                        txtTPDO4_COBID1.Enabled = True
                        txtTPDO5_COBID1.Enabled = True
                        txtTPDO6_COBID1.Enabled = True
                        txtTPDO7_COBID1.Enabled = True
                        txtTPDO8_COBID1.Enabled = True
                        txtTPDO9_COBID1.Enabled = True
                        txtTPDO10_COBID1.Enabled = True
                        txtTPDO11_COBID1.Enabled = True
                        txtTPDO12_COBID1.Enabled = True
                        txtTPDO13_COBID1.Enabled = True
                        txtTPDO14_COBID1.Enabled = True
                        txtTPDO15_COBID1.Enabled = True
                        txtTPDO16_COBID1.Enabled = False

                        chkTPDO1_HW1.Enabled = True
                        chkTPDO2_HW1.Enabled = True
                        chkTPDO3_HW1.Enabled = True
                        chkTPDO4_HW1.Enabled = True
                        chkTPDO5_HW1.Enabled = True
                        chkTPDO6_HW1.Enabled = True
                        chkTPDO7_HW1.Enabled = True
                        chkTPDO8_HW1.Enabled = True
                        chkTPDO9_HW1.Enabled = True
                        chkTPDO10_HW1.Enabled = True
                        chkTPDO11_HW1.Enabled = True
                        chkTPDO12_HW1.Enabled = True
                        chkTPDO13_HW1.Enabled = True
                        chkTPDO14_HW1.Enabled = True
                        chkTPDO15_HW1.Enabled = True
                        chkTPDO16_HW1.Enabled = False

                    ' Index 15 is the largest quantity handled, 16, and the only column-1 case
                    ' with no False assignment, so all 32 controls of the column are enabled. A
                    ' combo box offering more than sixteen items would produce indices above 15.
                    ' Those indices fall past this case and change nothing.
                    Case 15 'TPDO QTY = 16 ---> Enable COB-ID HWs of TPDO1 and TPDO2 and TPDO3 and TPDO4 and TPDO5 and TPDO6 and TPDO7 and TPDO8 and TPDO9 and TPDO10 and TPDO11 and TPDO12 and TPDO13 and TPDO14 and TPDO15 and TPDO16

                        txtTPDO1_COBID1.Enabled = True
                        txtTPDO2_COBID1.Enabled = True
                        txtTPDO3_COBID1.Enabled = True
                        txtTPDO4_COBID1.Enabled = True
                        txtTPDO5_COBID1.Enabled = True
                        txtTPDO6_COBID1.Enabled = True
                        txtTPDO7_COBID1.Enabled = True
                        txtTPDO8_COBID1.Enabled = True
                        txtTPDO9_COBID1.Enabled = True
                        txtTPDO10_COBID1.Enabled = True
                        txtTPDO11_COBID1.Enabled = True
                        txtTPDO12_COBID1.Enabled = True
                        txtTPDO13_COBID1.Enabled = True
                        txtTPDO14_COBID1.Enabled = True
                        txtTPDO15_COBID1.Enabled = True
                        txtTPDO16_COBID1.Enabled = True

                        chkTPDO1_HW1.Enabled = True
                        chkTPDO2_HW1.Enabled = True
                        chkTPDO3_HW1.Enabled = True
                        chkTPDO4_HW1.Enabled = True
                        chkTPDO5_HW1.Enabled = True
                        chkTPDO6_HW1.Enabled = True
                        chkTPDO7_HW1.Enabled = True
                        chkTPDO8_HW1.Enabled = True
                        chkTPDO9_HW1.Enabled = True
                        chkTPDO10_HW1.Enabled = True
                        chkTPDO11_HW1.Enabled = True
                        chkTPDO12_HW1.Enabled = True
                        chkTPDO13_HW1.Enabled = True
                        chkTPDO14_HW1.Enabled = True
                        chkTPDO15_HW1.Enabled = True
                        ' TPDO16's HW1 check box is the last control any column-1 branch writes.
                        ' The inner Select has no Case Else, so after it ends control leaves the
                        ' handler without visiting the other columns.
                        chkTPDO16_HW1.Enabled = True

                End Select

            ' Column 2 mirrors column 1 exactly, with every control name ending in COBID2 or HW2
            ' instead. The branches are copies, so a change to the quantity rule made in one
            ' column has to be repeated in all four to keep them behaving alike.
            Case "cmbTPDO_QTY2"

                ' Same zero-based mapping as column 1: SelectedIndex n enables TPDO1 to TPDO(n +
                ' 1) in this column. Only cmbTPDO_QTY2's own index is read here, through sender.
                ' The selections of the other three combo boxes play no part.
                Select Case (sender.SelectedIndex)

                    ' Index 0 in column 2 leaves only TPDO1's pair usable, 2 controls on and 30
                    ' off. Arriving here from index 15 disables fifteen pairs in a single event.
                    Case 0 'TPDO QTY = 1 ---> Enable COB-ID HWs of TPDO1 Only

                        ' Text boxes come first and check boxes second in every branch. The order
                        ' within a branch has no effect on the outcome, because each assignment
                        ' sets a different control and none reads another's state.
                        txtTPDO1_COBID2.Enabled = True
                        txtTPDO2_COBID2.Enabled = False
                        txtTPDO3_COBID2.Enabled = False
                        txtTPDO4_COBID2.Enabled = False
                        txtTPDO5_COBID2.Enabled = False
                        txtTPDO6_COBID2.Enabled = False
                        txtTPDO7_COBID2.Enabled = False
                        txtTPDO8_COBID2.Enabled = False
                        txtTPDO9_COBID2.Enabled = False
                        txtTPDO10_COBID2.Enabled = False
                        txtTPDO11_COBID2.Enabled = False
                        txtTPDO12_COBID2.Enabled = False
                        txtTPDO13_COBID2.Enabled = False
                        txtTPDO14_COBID2.Enabled = False
                        txtTPDO15_COBID2.Enabled = False
                        txtTPDO16_COBID2.Enabled = False

                        ' The HW2 check boxes follow the same on/off pattern as the COBID2 text
                        ' boxes above, row for row. After this branch, TPDO1 is the only row in
                        ' column 2 whose check box accepts clicks.
                        chkTPDO1_HW2.Enabled = True
                        chkTPDO2_HW2.Enabled = False
                        chkTPDO3_HW2.Enabled = False
                        chkTPDO4_HW2.Enabled = False
                        chkTPDO5_HW2.Enabled = False
                        chkTPDO6_HW2.Enabled = False
                        chkTPDO7_HW2.Enabled = False
                        chkTPDO8_HW2.Enabled = False
                        chkTPDO9_HW2.Enabled = False
                        chkTPDO10_HW2.Enabled = False
                        chkTPDO11_HW2.Enabled = False
                        chkTPDO12_HW2.Enabled = False
                        chkTPDO13_HW2.Enabled = False
                        chkTPDO14_HW2.Enabled = False
                        chkTPDO15_HW2.Enabled = False
                        chkTPDO16_HW2.Enabled = False

                    ' Index 1, quantity 2: stepping up from index 0 turns on only the TPDO2 pair.
                    ' Stepping down from index 2 turns off only the TPDO3 pair. In both cases 4 of
                    ' the 32 controls end up enabled.
                    Case 1 'TPDO QTY = 2 ---> Enable COB-ID HWs of TPDO1 and TPDO2

                        txtTPDO1_COBID2.Enabled = True
                        txtTPDO2_COBID2.Enabled = True
                        txtTPDO3_COBID2.Enabled = False
                        txtTPDO4_COBID2.Enabled = False
                        txtTPDO5_COBID2.Enabled = False
                        txtTPDO6_COBID2.Enabled = False
                        txtTPDO7_COBID2.Enabled = False
                        txtTPDO8_COBID2.Enabled = False
                        txtTPDO9_COBID2.Enabled = False
                        txtTPDO10_COBID2.Enabled = False
                        txtTPDO11_COBID2.Enabled = False
                        txtTPDO12_COBID2.Enabled = False
                        txtTPDO13_COBID2.Enabled = False
                        txtTPDO14_COBID2.Enabled = False
                        txtTPDO15_COBID2.Enabled = False
                        txtTPDO16_COBID2.Enabled = False

                        chkTPDO1_HW2.Enabled = True
                        chkTPDO2_HW2.Enabled = True
                        chkTPDO3_HW2.Enabled = False
                        chkTPDO4_HW2.Enabled = False
                        chkTPDO5_HW2.Enabled = False
                        chkTPDO6_HW2.Enabled = False
                        chkTPDO7_HW2.Enabled = False
                        chkTPDO8_HW2.Enabled = False
                        chkTPDO9_HW2.Enabled = False
                        chkTPDO10_HW2.Enabled = False
                        chkTPDO11_HW2.Enabled = False
                        chkTPDO12_HW2.Enabled = False
                        chkTPDO13_HW2.Enabled = False
                        chkTPDO14_HW2.Enabled = False
                        chkTPDO15_HW2.Enabled = False
                        chkTPDO16_HW2.Enabled = False

                    ' Index 2, quantity 3: moving up from index 1 enables the TPDO3 pair, and
                    ' moving down from index 3 disables the TPDO4 pair. The column ends with 6
                    ' controls on and 26 off.
                    Case 2 'TPDO QTY = 3 ---> Enable COB-ID HWs of TPDO1 and TPDO2 and TPDO3

                        txtTPDO1_COBID2.Enabled = True
                        txtTPDO2_COBID2.Enabled = True
                        txtTPDO3_COBID2.Enabled = True
                        txtTPDO4_COBID2.Enabled = False
                        txtTPDO5_COBID2.Enabled = False
                        txtTPDO6_COBID2.Enabled = False
                        txtTPDO7_COBID2.Enabled = False
                        txtTPDO8_COBID2.Enabled = False
                        txtTPDO9_COBID2.Enabled = False
                        txtTPDO10_COBID2.Enabled = False
                        txtTPDO11_COBID2.Enabled = False
                        txtTPDO12_COBID2.Enabled = False
                        txtTPDO13_COBID2.Enabled = False
                        txtTPDO14_COBID2.Enabled = False
                        txtTPDO15_COBID2.Enabled = False
                        txtTPDO16_COBID2.Enabled = False

                        chkTPDO1_HW2.Enabled = True
                        chkTPDO2_HW2.Enabled = True
                        chkTPDO3_HW2.Enabled = True
                        chkTPDO4_HW2.Enabled = False
                        chkTPDO5_HW2.Enabled = False
                        chkTPDO6_HW2.Enabled = False
                        chkTPDO7_HW2.Enabled = False
                        chkTPDO8_HW2.Enabled = False
                        chkTPDO9_HW2.Enabled = False
                        chkTPDO10_HW2.Enabled = False
                        chkTPDO11_HW2.Enabled = False
                        chkTPDO12_HW2.Enabled = False
                        chkTPDO13_HW2.Enabled = False
                        chkTPDO14_HW2.Enabled = False
                        chkTPDO15_HW2.Enabled = False
                        chkTPDO16_HW2.Enabled = False

                    ' Index 3, quantity 4: the step up adds TPDO4's pair, and the step down from
                    ' index 4 removes TPDO5's pair. Either way the column is left with 8 controls
                    ' on and 24 off.
                    Case 3 'TPDO QTY = 4 ---> Enable COB-ID HWs of TPDO1 and TPDO2 and TPDO3 and TPDO4

                        txtTPDO1_COBID2.Enabled = True
                        txtTPDO2_COBID2.Enabled = True
                        txtTPDO3_COBID2.Enabled = True
                        txtTPDO4_COBID2.Enabled = True
                        txtTPDO5_COBID2.Enabled = False
                        txtTPDO6_COBID2.Enabled = False
                        txtTPDO7_COBID2.Enabled = False
                        txtTPDO8_COBID2.Enabled = False
                        txtTPDO9_COBID2.Enabled = False
                        txtTPDO10_COBID2.Enabled = False
                        txtTPDO11_COBID2.Enabled = False
                        txtTPDO12_COBID2.Enabled = False
                        txtTPDO13_COBID2.Enabled = False
                        txtTPDO14_COBID2.Enabled = False
                        txtTPDO15_COBID2.Enabled = False
                        txtTPDO16_COBID2.Enabled = False

                        chkTPDO1_HW2.Enabled = True
                        chkTPDO2_HW2.Enabled = True
                        chkTPDO3_HW2.Enabled = True
                        chkTPDO4_HW2.Enabled = True
                        chkTPDO5_HW2.Enabled = False
                        chkTPDO6_HW2.Enabled = False
                        chkTPDO7_HW2.Enabled = False
                        chkTPDO8_HW2.Enabled = False
                        chkTPDO9_HW2.Enabled = False
                        chkTPDO10_HW2.Enabled = False
                        chkTPDO11_HW2.Enabled = False
                        chkTPDO12_HW2.Enabled = False
                        chkTPDO13_HW2.Enabled = False
                        chkTPDO14_HW2.Enabled = False
                        chkTPDO15_HW2.Enabled = False
                        chkTPDO16_HW2.Enabled = False

                    ' Index 4, quantity 5: 10 controls enabled and 22 disabled. Moving up from
                    ' index 3 enables TPDO5, and moving down from index 5 disables TPDO6.
                    Case 4 'TPDO QTY = 5 ---> Enable COB-ID HWs of TPDO1 and TPDO2 and TPDO3 and TPDO4 and TPDO5

                        txtTPDO1_COBID2.Enabled = True
                        txtTPDO2_COBID2.Enabled = True
                        txtTPDO3_COBID2.Enabled = True
                        txtTPDO4_COBID2.Enabled = True
                        txtTPDO5_COBID2.Enabled = True
                        txtTPDO6_COBID2.Enabled = False
                        txtTPDO7_COBID2.Enabled = False
                        txtTPDO8_COBID2.Enabled = False
                        txtTPDO9_COBID2.Enabled = False
                        txtTPDO10_COBID2.Enabled = False
                        txtTPDO11_COBID2.Enabled = False
                        txtTPDO12_COBID2.Enabled = False
                        txtTPDO13_COBID2.Enabled = False
                        txtTPDO14_COBID2.Enabled = False
                        txtTPDO15_COBID2.Enabled = False
                        txtTPDO16_COBID2.Enabled = False

                        chkTPDO1_HW2.Enabled = True
                        chkTPDO2_HW2.Enabled = True
                        chkTPDO3_HW2.Enabled = True
                        chkTPDO4_HW2.Enabled = True
                        chkTPDO5_HW2.Enabled = True
                        chkTPDO6_HW2.Enabled = False
                        chkTPDO7_HW2.Enabled = False
                        chkTPDO8_HW2.Enabled = False
                        chkTPDO9_HW2.Enabled = False
                        chkTPDO10_HW2.Enabled = False
                        chkTPDO11_HW2.Enabled = False
                        chkTPDO12_HW2.Enabled = False
                        chkTPDO13_HW2.Enabled = False
                        chkTPDO14_HW2.Enabled = False
                        chkTPDO15_HW2.Enabled = False
                        chkTPDO16_HW2.Enabled = False

                    ' Index 5, quantity 6: 12 controls on and 20 off. The single-step changes are
                    ' TPDO6 on when rising from index 4 and TPDO7 off when falling from index 6.
                    Case 5 'TPDO QTY = 6 ---> Enable COB-ID HWs of TPDO1 and TPDO2 and TPDO3 and TPDO4 and TPDO5 and TPDO6

                        txtTPDO1_COBID2.Enabled = True
                        txtTPDO2_COBID2.Enabled = True
                        txtTPDO3_COBID2.Enabled = True
                        txtTPDO4_COBID2.Enabled = True
                        txtTPDO5_COBID2.Enabled = True
                        txtTPDO6_COBID2.Enabled = True
                        txtTPDO7_COBID2.Enabled = False
                        txtTPDO8_COBID2.Enabled = False
                        txtTPDO9_COBID2.Enabled = False
                        txtTPDO10_COBID2.Enabled = False
                        txtTPDO11_COBID2.Enabled = False
                        txtTPDO12_COBID2.Enabled = False
                        txtTPDO13_COBID2.Enabled = False
                        txtTPDO14_COBID2.Enabled = False
                        txtTPDO15_COBID2.Enabled = False
                        txtTPDO16_COBID2.Enabled = False

                        chkTPDO1_HW2.Enabled = True
                        chkTPDO2_HW2.Enabled = True
                        chkTPDO3_HW2.Enabled = True
                        chkTPDO4_HW2.Enabled = True
                        chkTPDO5_HW2.Enabled = True
                        chkTPDO6_HW2.Enabled = True
                        chkTPDO7_HW2.Enabled = False
                        chkTPDO8_HW2.Enabled = False
                        chkTPDO9_HW2.Enabled = False
                        chkTPDO10_HW2.Enabled = False
                        chkTPDO11_HW2.Enabled = False
                        chkTPDO12_HW2.Enabled = False
                        chkTPDO13_HW2.Enabled = False
                        chkTPDO14_HW2.Enabled = False
                        chkTPDO15_HW2.Enabled = False
                        chkTPDO16_HW2.Enabled = False

                    ' Index 6, quantity 7: 14 controls enabled and 18 disabled. A jump here from
                    ' index 1 enables five pairs in one event, TPDO3 to TPDO7, because every row
                    ' is rewritten.
                    Case 6 'TPDO QTY = 7 ---> Enable COB-ID HWs of TPDO1 and TPDO2 and TPDO3 and TPDO4 and TPDO5 and TPDO6 and TPDO7

                        txtTPDO1_COBID2.Enabled = True
                        txtTPDO2_COBID2.Enabled = True
                        txtTPDO3_COBID2.Enabled = True
                        txtTPDO4_COBID2.Enabled = True
                        txtTPDO5_COBID2.Enabled = True
                        txtTPDO6_COBID2.Enabled = True
                        txtTPDO7_COBID2.Enabled = True
                        txtTPDO8_COBID2.Enabled = False
                        txtTPDO9_COBID2.Enabled = False
                        txtTPDO10_COBID2.Enabled = False
                        txtTPDO11_COBID2.Enabled = False
                        txtTPDO12_COBID2.Enabled = False
                        txtTPDO13_COBID2.Enabled = False
                        txtTPDO14_COBID2.Enabled = False
                        txtTPDO15_COBID2.Enabled = False
                        txtTPDO16_COBID2.Enabled = False

                        chkTPDO1_HW2.Enabled = True
                        chkTPDO2_HW2.Enabled = True
                        chkTPDO3_HW2.Enabled = True
                        chkTPDO4_HW2.Enabled = True
                        chkTPDO5_HW2.Enabled = True
                        chkTPDO6_HW2.Enabled = True
                        chkTPDO7_HW2.Enabled = True
                        chkTPDO8_HW2.Enabled = False
                        chkTPDO9_HW2.Enabled = False
                        chkTPDO10_HW2.Enabled = False
                        chkTPDO11_HW2.Enabled = False
                        chkTPDO12_HW2.Enabled = False
                        chkTPDO13_HW2.Enabled = False
                        chkTPDO14_HW2.Enabled = False
                        chkTPDO15_HW2.Enabled = False
                        chkTPDO16_HW2.Enabled = False

                    ' Index 7, quantity 8: half of column 2, 16 controls, is enabled. Moving on to
                    ' index 8 would next enable TPDO9, and moving back to index 6 would disable
                    ' TPDO8.
                    Case 7 'TPDO QTY = 8 ---> Enable COB-ID HWs of TPDO1 and TPDO2 and TPDO3 and TPDO4 and TPDO5 and TPDO6 and TPDO7 and TPDO8

                        txtTPDO1_COBID2.Enabled = True
                        txtTPDO2_COBID2.Enabled = True
                        txtTPDO3_COBID2.Enabled = True
                        txtTPDO4_COBID2.Enabled = True
                        txtTPDO5_COBID2.Enabled = True
                        txtTPDO6_COBID2.Enabled = True
                        txtTPDO7_COBID2.Enabled = True
                        txtTPDO8_COBID2.Enabled = True
                        txtTPDO9_COBID2.Enabled = False
                        txtTPDO10_COBID2.Enabled = False
                        txtTPDO11_COBID2.Enabled = False
                        txtTPDO12_COBID2.Enabled = False
                        txtTPDO13_COBID2.Enabled = False
                        txtTPDO14_COBID2.Enabled = False
                        txtTPDO15_COBID2.Enabled = False
                        txtTPDO16_COBID2.Enabled = False

                        chkTPDO1_HW2.Enabled = True
                        chkTPDO2_HW2.Enabled = True
                        chkTPDO3_HW2.Enabled = True
                        chkTPDO4_HW2.Enabled = True
                        chkTPDO5_HW2.Enabled = True
                        chkTPDO6_HW2.Enabled = True
                        chkTPDO7_HW2.Enabled = True
                        chkTPDO8_HW2.Enabled = True
                        chkTPDO9_HW2.Enabled = False
                        chkTPDO10_HW2.Enabled = False
                        chkTPDO11_HW2.Enabled = False
                        chkTPDO12_HW2.Enabled = False
                        chkTPDO13_HW2.Enabled = False
                        chkTPDO14_HW2.Enabled = False
                        chkTPDO15_HW2.Enabled = False
                        chkTPDO16_HW2.Enabled = False

                    ' Index 8, quantity 9: 18 controls on and 14 off. Rising from index 7 adds
                    ' TPDO9's pair, and falling from index 9 drops TPDO10's pair.
                    Case 8 'TPDO QTY = 9 ---> Enable COB-ID HWs of TPDO1 and TPDO2 and TPDO3 and TPDO4 and TPDO5 and TPDO6 and TPDO7 and TPDO8 and TPDO9

                        txtTPDO1_COBID2.Enabled = True
                        txtTPDO2_COBID2.Enabled = True
                        txtTPDO3_COBID2.Enabled = True
                        txtTPDO4_COBID2.Enabled = True
                        txtTPDO5_COBID2.Enabled = True
                        txtTPDO6_COBID2.Enabled = True
                        txtTPDO7_COBID2.Enabled = True
                        txtTPDO8_COBID2.Enabled = True
                        txtTPDO9_COBID2.Enabled = True
                        txtTPDO10_COBID2.Enabled = False
                        txtTPDO11_COBID2.Enabled = False
                        txtTPDO12_COBID2.Enabled = False
                        txtTPDO13_COBID2.Enabled = False
                        txtTPDO14_COBID2.Enabled = False
                        txtTPDO15_COBID2.Enabled = False
                        txtTPDO16_COBID2.Enabled = False

                        chkTPDO1_HW2.Enabled = True
                        chkTPDO2_HW2.Enabled = True
                        chkTPDO3_HW2.Enabled = True
                        chkTPDO4_HW2.Enabled = True
                        chkTPDO5_HW2.Enabled = True
                        chkTPDO6_HW2.Enabled = True
                        chkTPDO7_HW2.Enabled = True
                        chkTPDO8_HW2.Enabled = True
                        chkTPDO9_HW2.Enabled = True
                        chkTPDO10_HW2.Enabled = False
                        chkTPDO11_HW2.Enabled = False
                        chkTPDO12_HW2.Enabled = False
                        chkTPDO13_HW2.Enabled = False
                        chkTPDO14_HW2.Enabled = False
                        chkTPDO15_HW2.Enabled = False
                        chkTPDO16_HW2.Enabled = False

                    ' Index 9, quantity 10: 20 controls on and 12 off, with TPDO11 to TPDO16
                    ' disabled in both halves. Rising from index 8 adds only the TPDO10 pair.
                    Case 9 'TPDO QTY = 10 ---> Enable COB-ID HWs of TPDO1 and TPDO2 and TPDO3 and TPDO4 and TPDO5 and TPDO6 and TPDO7 and TPDO8 and TPDO9 and TPDO10

                        txtTPDO1_COBID2.Enabled = True
                        txtTPDO2_COBID2.Enabled = True
                        txtTPDO3_COBID2.Enabled = True
                        txtTPDO4_COBID2.Enabled = True
                        txtTPDO5_COBID2.Enabled = True
                        txtTPDO6_COBID2.Enabled = True
                        txtTPDO7_COBID2.Enabled = True
                        txtTPDO8_COBID2.Enabled = True
                        txtTPDO9_COBID2.Enabled = True
                        txtTPDO10_COBID2.Enabled = True
                        txtTPDO11_COBID2.Enabled = False
                        txtTPDO12_COBID2.Enabled = False
                        txtTPDO13_COBID2.Enabled = False
                        txtTPDO14_COBID2.Enabled = False
                        txtTPDO15_COBID2.Enabled = False
                        txtTPDO16_COBID2.Enabled = False

                        chkTPDO1_HW2.Enabled = True
                        chkTPDO2_HW2.Enabled = True
                        chkTPDO3_HW2.Enabled = True
                        chkTPDO4_HW2.Enabled = True
                        chkTPDO5_HW2.Enabled = True
                        chkTPDO6_HW2.Enabled = True
                        chkTPDO7_HW2.Enabled = True
                        chkTPDO8_HW2.Enabled = True
                        chkTPDO9_HW2.Enabled = True
                        chkTPDO10_HW2.Enabled = True
                        chkTPDO11_HW2.Enabled = False
                        chkTPDO12_HW2.Enabled = False
                        chkTPDO13_HW2.Enabled = False
                        chkTPDO14_HW2.Enabled = False
                        chkTPDO15_HW2.Enabled = False
                        chkTPDO16_HW2.Enabled = False

                    ' Index 10, quantity 11: 22 controls on and 10 off. TPDO11 is the row gained
                    ' on the way up from index 9, and TPDO12 the row lost on the way down from
                    ' index 11.
                    Case 10 'TPDO QTY = 11 ---> Enable COB-ID HWs of TPDO1 and TPDO2 and TPDO3 and TPDO4 and TPDO5 and TPDO6 and TPDO7 and TPDO8 and TPDO9 and TPDO10 and TPDO11

                        txtTPDO1_COBID2.Enabled = True
                        txtTPDO2_COBID2.Enabled = True
                        txtTPDO3_COBID2.Enabled = True
                        txtTPDO4_COBID2.Enabled = True
                        txtTPDO5_COBID2.Enabled = True
                        txtTPDO6_COBID2.Enabled = True
                        txtTPDO7_COBID2.Enabled = True
                        txtTPDO8_COBID2.Enabled = True
                        txtTPDO9_COBID2.Enabled = True
                        txtTPDO10_COBID2.Enabled = True
                        txtTPDO11_COBID2.Enabled = True
                        txtTPDO12_COBID2.Enabled = False
                        txtTPDO13_COBID2.Enabled = False
                        txtTPDO14_COBID2.Enabled = False
                        txtTPDO15_COBID2.Enabled = False
                        txtTPDO16_COBID2.Enabled = False

                        chkTPDO1_HW2.Enabled = True
                        chkTPDO2_HW2.Enabled = True
                        chkTPDO3_HW2.Enabled = True
                        chkTPDO4_HW2.Enabled = True
                        chkTPDO5_HW2.Enabled = True
                        chkTPDO6_HW2.Enabled = True
                        chkTPDO7_HW2.Enabled = True
                        chkTPDO8_HW2.Enabled = True
                        chkTPDO9_HW2.Enabled = True
                        chkTPDO10_HW2.Enabled = True
                        chkTPDO11_HW2.Enabled = True
                        chkTPDO12_HW2.Enabled = False
                        chkTPDO13_HW2.Enabled = False
                        chkTPDO14_HW2.Enabled = False
                        chkTPDO15_HW2.Enabled = False
                        chkTPDO16_HW2.Enabled = False

                    ' Index 11, quantity 12: 24 controls on and 8 off. Reached from index 15, this
                    ' disables four pairs, TPDO13 to TPDO16, in one event.
                    Case 11 'TPDO QTY = 12 ---> Enable COB-ID HWs of TPDO1 and TPDO2 and TPDO3 and TPDO4 and TPDO5 and TPDO6 and TPDO7 and TPDO8 and TPDO9 and TPDO10 and TPDO11 and TPDO12

                        txtTPDO1_COBID2.Enabled = True
                        txtTPDO2_COBID2.Enabled = True
                        txtTPDO3_COBID2.Enabled = True
                        txtTPDO4_COBID2.Enabled = True
                        txtTPDO5_COBID2.Enabled = True
                        txtTPDO6_COBID2.Enabled = True
                        txtTPDO7_COBID2.Enabled = True
                        txtTPDO8_COBID2.Enabled = True
                        txtTPDO9_COBID2.Enabled = True
                        txtTPDO10_COBID2.Enabled = True
                        txtTPDO11_COBID2.Enabled = True
                        txtTPDO12_COBID2.Enabled = True
                        txtTPDO13_COBID2.Enabled = False
                        txtTPDO14_COBID2.Enabled = False
                        txtTPDO15_COBID2.Enabled = False
                        txtTPDO16_COBID2.Enabled = False

                        chkTPDO1_HW2.Enabled = True
                        chkTPDO2_HW2.Enabled = True
                        chkTPDO3_HW2.Enabled = True
                        chkTPDO4_HW2.Enabled = True
                        chkTPDO5_HW2.Enabled = True
                        chkTPDO6_HW2.Enabled = True
                        chkTPDO7_HW2.Enabled = True
                        chkTPDO8_HW2.Enabled = True
                        chkTPDO9_HW2.Enabled = True
                        chkTPDO10_HW2.Enabled = True
                        chkTPDO11_HW2.Enabled = True
                        chkTPDO12_HW2.Enabled = True
                        chkTPDO13_HW2.Enabled = False
                        chkTPDO14_HW2.Enabled = False
                        chkTPDO15_HW2.Enabled = False
                        chkTPDO16_HW2.Enabled = False

                    ' Index 12, quantity 13: 26 controls on and 6 off. TPDO14 to TPDO16 are the
                    ' disabled rows in column 2.
                    Case 12 'TPDO QTY = 13 ---> Enable COB-ID HWs of TPDO1 and TPDO2 and TPDO3 and TPDO4 and TPDO5 and TPDO6 and TPDO7 and TPDO8 and TPDO9 and TPDO10 and TPDO11 and TPDO12 and TPDO13

                        txtTPDO1_COBID2.Enabled = True
                        txtTPDO2_COBID2.Enabled = True
                        txtTPDO3_COBID2.Enabled = True
                        txtTPDO4_COBID2.Enabled = True
                        txtTPDO5_COBID2.Enabled = True
                        txtTPDO6_COBID2.Enabled = True
                        txtTPDO7_COBID2.Enabled = True
                        txtTPDO8_COBID2.Enabled = True
                        txtTPDO9_COBID2.Enabled = True
                        txtTPDO10_COBID2.Enabled = True
                        txtTPDO11_COBID2.Enabled = True
                        txtTPDO12_COBID2.Enabled = True
                        txtTPDO13_COBID2.Enabled = True
                        txtTPDO14_COBID2.Enabled = False
                        txtTPDO15_COBID2.Enabled = False
                        txtTPDO16_COBID2.Enabled = False

                        chkTPDO1_HW2.Enabled = True
                        chkTPDO2_HW2.Enabled = True
                        chkTPDO3_HW2.Enabled = True
                        chkTPDO4_HW2.Enabled = True
                        chkTPDO5_HW2.Enabled = True
                        chkTPDO6_HW2.Enabled = True
                        chkTPDO7_HW2.Enabled = True
                        chkTPDO8_HW2.Enabled = True
                        chkTPDO9_HW2.Enabled = True
                        chkTPDO10_HW2.Enabled = True
                        chkTPDO11_HW2.Enabled = True
                        chkTPDO12_HW2.Enabled = True
                        chkTPDO13_HW2.Enabled = True
                        chkTPDO14_HW2.Enabled = False
                        chkTPDO15_HW2.Enabled = False
                        chkTPDO16_HW2.Enabled = False

                    ' Index 13, quantity 14: 28 controls on and 4 off. Only TPDO15 and TPDO16 stay
                    ' disabled.
                    Case 13 'TPDO QTY = 14 ---> Enable COB-ID HWs of TPDO1 and TPDO2 and TPDO3 and TPDO4 and TPDO5 and TPDO6 and TPDO7 and TPDO8 and TPDO9 and TPDO10 and TPDO11 and TPDO12 and TPDO13 and TPDO14

                        txtTPDO1_COBID2.Enabled = True
                        txtTPDO2_COBID2.Enabled = True
                        txtTPDO3_COBID2.Enabled = True
                        txtTPDO4_COBID2.Enabled = True
                        txtTPDO5_COBID2.Enabled = True
                        txtTPDO6_COBID2.Enabled = True
                        txtTPDO7_COBID2.Enabled = True
                        txtTPDO8_COBID2.Enabled = True
                        txtTPDO9_COBID2.Enabled = True
                        txtTPDO10_COBID2.Enabled = True
                        txtTPDO11_COBID2.Enabled = True
                        txtTPDO12_COBID2.Enabled = True
                        txtTPDO13_COBID2.Enabled = True
                        txtTPDO14_COBID2.Enabled = True
                        txtTPDO15_COBID2.Enabled = False
                        txtTPDO16_COBID2.Enabled = False

                        chkTPDO1_HW2.Enabled = True
                        chkTPDO2_HW2.Enabled = True
                        chkTPDO3_HW2.Enabled = True
                        chkTPDO4_HW2.Enabled = True
                        chkTPDO5_HW2.Enabled = True
                        chkTPDO6_HW2.Enabled = True
                        chkTPDO7_HW2.Enabled = True
                        chkTPDO8_HW2.Enabled = True
                        chkTPDO9_HW2.Enabled = True
                        chkTPDO10_HW2.Enabled = True
                        chkTPDO11_HW2.Enabled = True
                        chkTPDO12_HW2.Enabled = True
                        chkTPDO13_HW2.Enabled = True
                        chkTPDO14_HW2.Enabled = True
                        chkTPDO15_HW2.Enabled = False
                        chkTPDO16_HW2.Enabled = False

                    ' Index 14, quantity 15: 30 controls on and 2 off, namely the TPDO16 text box
                    ' and check box. Moving to index 15 turns those two on as well.
                    Case 14 'TPDO QTY = 15 ---> Enable COB-ID HWs of TPDO1 and TPDO2 and TPDO3 and TPDO4 and TPDO5 and TPDO6 and TPDO7 and TPDO8 and TPDO9 and TPDO10 and TPDO11 and TPDO12 and TPDO13 and TPDO14 and TPDO15

                        txtTPDO1_COBID2.Enabled = True
                        txtTPDO2_COBID2.Enabled = True
                        txtTPDO3_COBID2.Enabled = True
                        txtTPDO4_COBID2.Enabled = True
                        txtTPDO5_COBID2.Enabled = True
                        txtTPDO6_COBID2.Enabled = True
                        txtTPDO7_COBID2.Enabled = True
                        txtTPDO8_COBID2.Enabled = True
                        txtTPDO9_COBID2.Enabled = True
                        txtTPDO10_COBID2.Enabled = True
                        txtTPDO11_COBID2.Enabled = True
                        txtTPDO12_COBID2.Enabled = True
                        txtTPDO13_COBID2.Enabled = True
                        txtTPDO14_COBID2.Enabled = True
                        txtTPDO15_COBID2.Enabled = True
                        txtTPDO16_COBID2.Enabled = False

                        chkTPDO1_HW2.Enabled = True
                        chkTPDO2_HW2.Enabled = True
                        chkTPDO3_HW2.Enabled = True
                        chkTPDO4_HW2.Enabled = True
                        chkTPDO5_HW2.Enabled = True
                        chkTPDO6_HW2.Enabled = True
                        chkTPDO7_HW2.Enabled = True
                        chkTPDO8_HW2.Enabled = True
                        chkTPDO9_HW2.Enabled = True
                        chkTPDO10_HW2.Enabled = True
                        chkTPDO11_HW2.Enabled = True
                        chkTPDO12_HW2.Enabled = True
                        chkTPDO13_HW2.Enabled = True
                        chkTPDO14_HW2.Enabled = True
                        chkTPDO15_HW2.Enabled = True
                        chkTPDO16_HW2.Enabled = False

                    ' Index 15, quantity 16: every control in column 2 is enabled and nothing is
                    ' disabled. This is the only column-2 branch in which TPDO16's pair is set
                    ' True.
                    Case 15 'TPDO QTY = 16 ---> Enable COB-ID HWs of TPDO1 and TPDO2 and TPDO3 and TPDO4 and TPDO5 and TPDO6 and TPDO7 and TPDO8 and TPDO9 and TPDO10 and TPDO11 and TPDO12 and TPDO13 and TPDO14 and TPDO15 and TPDO16

                        txtTPDO1_COBID2.Enabled = True
                        txtTPDO2_COBID2.Enabled = True
                        txtTPDO3_COBID2.Enabled = True
                        txtTPDO4_COBID2.Enabled = True
                        txtTPDO5_COBID2.Enabled = True
                        txtTPDO6_COBID2.Enabled = True
                        txtTPDO7_COBID2.Enabled = True
                        txtTPDO8_COBID2.Enabled = True
                        txtTPDO9_COBID2.Enabled = True
                        txtTPDO10_COBID2.Enabled = True
                        txtTPDO11_COBID2.Enabled = True
                        txtTPDO12_COBID2.Enabled = True
                        txtTPDO13_COBID2.Enabled = True
                        txtTPDO14_COBID2.Enabled = True
                        txtTPDO15_COBID2.Enabled = True
                        txtTPDO16_COBID2.Enabled = True

                        chkTPDO1_HW2.Enabled = True
                        chkTPDO2_HW2.Enabled = True
                        chkTPDO3_HW2.Enabled = True
                        chkTPDO4_HW2.Enabled = True
                        chkTPDO5_HW2.Enabled = True
                        chkTPDO6_HW2.Enabled = True
                        chkTPDO7_HW2.Enabled = True
                        chkTPDO8_HW2.Enabled = True
                        chkTPDO9_HW2.Enabled = True
                        chkTPDO10_HW2.Enabled = True
                        chkTPDO11_HW2.Enabled = True
                        chkTPDO12_HW2.Enabled = True
                        chkTPDO13_HW2.Enabled = True
                        chkTPDO14_HW2.Enabled = True
                        chkTPDO15_HW2.Enabled = True
                        chkTPDO16_HW2.Enabled = True

                End Select

            ' Column 3 repeats the pattern for controls ending in COBID3 and HW3. As in the other
            ' branches, nothing here reads or writes controls of columns 1, 2 or 4. The four
            ' columns can therefore hold different quantities at the same time, for example 3 in
            ' column 1 and 16 here.
            Case "cmbTPDO_QTY3"

                ' The case value is the index of the chosen item, not a number parsed from its
                ' text. The boundary follows from it: index + 1 is the last enabled TPDO row and
                ' index + 2 the first disabled one.
                Select Case (sender.SelectedIndex)

                    ' Index 0: the last enabled row is 0 + 1 = 1 and the first disabled row is 0 +
                    ' 2 = 2. TPDO2 to TPDO16, fifteen rows, go off in each half of column 3.
                    Case 0 'TPDO QTY = 1 ---> Enable COB-ID HWs of TPDO1 Only

                        ' The text boxes are only enabled or disabled, never cleared. A COB-ID
                        ' typed for a TPDO now above the quantity stays in its box and comes back
                        ' into use if the quantity is raised, and code elsewhere can still read
                        ' the text of a disabled box.
                        txtTPDO1_COBID3.Enabled = True
                        txtTPDO2_COBID3.Enabled = False
                        txtTPDO3_COBID3.Enabled = False
                        txtTPDO4_COBID3.Enabled = False
                        txtTPDO5_COBID3.Enabled = False
                        txtTPDO6_COBID3.Enabled = False
                        txtTPDO7_COBID3.Enabled = False
                        txtTPDO8_COBID3.Enabled = False
                        txtTPDO9_COBID3.Enabled = False
                        txtTPDO10_COBID3.Enabled = False
                        txtTPDO11_COBID3.Enabled = False
                        txtTPDO12_COBID3.Enabled = False
                        txtTPDO13_COBID3.Enabled = False
                        txtTPDO14_COBID3.Enabled = False
                        txtTPDO15_COBID3.Enabled = False
                        txtTPDO16_COBID3.Enabled = False

                        ' The column-3 check boxes follow. HW3 for TPDO1 stays enabled and the
                        ' other fifteen go off, matching the text boxes above.
                        chkTPDO1_HW3.Enabled = True
                        chkTPDO2_HW3.Enabled = False
                        chkTPDO3_HW3.Enabled = False
                        chkTPDO4_HW3.Enabled = False
                        chkTPDO5_HW3.Enabled = False
                        chkTPDO6_HW3.Enabled = False
                        chkTPDO7_HW3.Enabled = False
                        chkTPDO8_HW3.Enabled = False
                        chkTPDO9_HW3.Enabled = False
                        chkTPDO10_HW3.Enabled = False
                        chkTPDO11_HW3.Enabled = False
                        chkTPDO12_HW3.Enabled = False
                        chkTPDO13_HW3.Enabled = False
                        chkTPDO14_HW3.Enabled = False
                        chkTPDO15_HW3.Enabled = False
                        chkTPDO16_HW3.Enabled = False

                    ' Index 1: the last enabled row is 1 + 1 = 2 and the first disabled row is 1 +
                    ' 2 = 3. Fourteen rows are off, so 28 controls are disabled in column 3.
                    Case 1 'TPDO QTY = 2 ---> Enable COB-ID HWs of TPDO1 and TPDO2

                        txtTPDO1_COBID3.Enabled = True
                        txtTPDO2_COBID3.Enabled = True
                        txtTPDO3_COBID3.Enabled = False
                        txtTPDO4_COBID3.Enabled = False
                        txtTPDO5_COBID3.Enabled = False
                        txtTPDO6_COBID3.Enabled = False
                        txtTPDO7_COBID3.Enabled = False
                        txtTPDO8_COBID3.Enabled = False
                        txtTPDO9_COBID3.Enabled = False
                        txtTPDO10_COBID3.Enabled = False
                        txtTPDO11_COBID3.Enabled = False
                        txtTPDO12_COBID3.Enabled = False
                        txtTPDO13_COBID3.Enabled = False
                        txtTPDO14_COBID3.Enabled = False
                        txtTPDO15_COBID3.Enabled = False
                        txtTPDO16_COBID3.Enabled = False

                        chkTPDO1_HW3.Enabled = True
                        chkTPDO2_HW3.Enabled = True
                        chkTPDO3_HW3.Enabled = False
                        chkTPDO4_HW3.Enabled = False
                        chkTPDO5_HW3.Enabled = False
                        chkTPDO6_HW3.Enabled = False
                        chkTPDO7_HW3.Enabled = False
                        chkTPDO8_HW3.Enabled = False
                        chkTPDO9_HW3.Enabled = False
                        chkTPDO10_HW3.Enabled = False
                        chkTPDO11_HW3.Enabled = False
                        chkTPDO12_HW3.Enabled = False
                        chkTPDO13_HW3.Enabled = False
                        chkTPDO14_HW3.Enabled = False
                        chkTPDO15_HW3.Enabled = False
                        chkTPDO16_HW3.Enabled = False

                    ' Index 2: the last enabled row is 3 and the first disabled row is 4. Thirteen
                    ' rows, 26 controls, are off.
                    Case 2 'TPDO QTY = 3 ---> Enable COB-ID HWs of TPDO1 and TPDO2 and TPDO3

                        txtTPDO1_COBID3.Enabled = True
                        txtTPDO2_COBID3.Enabled = True
                        txtTPDO3_COBID3.Enabled = True
                        txtTPDO4_COBID3.Enabled = False
                        txtTPDO5_COBID3.Enabled = False
                        txtTPDO6_COBID3.Enabled = False
                        txtTPDO7_COBID3.Enabled = False
                        txtTPDO8_COBID3.Enabled = False
                        txtTPDO9_COBID3.Enabled = False
                        txtTPDO10_COBID3.Enabled = False
                        txtTPDO11_COBID3.Enabled = False
                        txtTPDO12_COBID3.Enabled = False
                        txtTPDO13_COBID3.Enabled = False
                        txtTPDO14_COBID3.Enabled = False
                        txtTPDO15_COBID3.Enabled = False
                        txtTPDO16_COBID3.Enabled = False

                        chkTPDO1_HW3.Enabled = True
                        chkTPDO2_HW3.Enabled = True
                        chkTPDO3_HW3.Enabled = True
                        chkTPDO4_HW3.Enabled = False
                        chkTPDO5_HW3.Enabled = False
                        chkTPDO6_HW3.Enabled = False
                        chkTPDO7_HW3.Enabled = False
                        chkTPDO8_HW3.Enabled = False
                        chkTPDO9_HW3.Enabled = False
                        chkTPDO10_HW3.Enabled = False
                        chkTPDO11_HW3.Enabled = False
                        chkTPDO12_HW3.Enabled = False
                        chkTPDO13_HW3.Enabled = False
                        chkTPDO14_HW3.Enabled = False
                        chkTPDO15_HW3.Enabled = False
                        chkTPDO16_HW3.Enabled = False

                    ' Index 3: the last enabled row is 4 and the first disabled row is 5. Twelve
                    ' rows are off, leaving 8 of the 32 controls usable.
                    Case 3 'TPDO QTY = 4 ---> Enable COB-ID HWs of TPDO1 and TPDO2 and TPDO3 and TPDO4

                        txtTPDO1_COBID3.Enabled = True
                        txtTPDO2_COBID3.Enabled = True
                        txtTPDO3_COBID3.Enabled = True
                        txtTPDO4_COBID3.Enabled = True
                        txtTPDO5_COBID3.Enabled = False
                        txtTPDO6_COBID3.Enabled = False
                        txtTPDO7_COBID3.Enabled = False
                        txtTPDO8_COBID3.Enabled = False
                        txtTPDO9_COBID3.Enabled = False
                        txtTPDO10_COBID3.Enabled = False
                        txtTPDO11_COBID3.Enabled = False
                        txtTPDO12_COBID3.Enabled = False
                        txtTPDO13_COBID3.Enabled = False
                        txtTPDO14_COBID3.Enabled = False
                        txtTPDO15_COBID3.Enabled = False
                        txtTPDO16_COBID3.Enabled = False

                        chkTPDO1_HW3.Enabled = True
                        chkTPDO2_HW3.Enabled = True
                        chkTPDO3_HW3.Enabled = True
                        chkTPDO4_HW3.Enabled = True
                        chkTPDO5_HW3.Enabled = False
                        chkTPDO6_HW3.Enabled = False
                        chkTPDO7_HW3.Enabled = False
                        chkTPDO8_HW3.Enabled = False
                        chkTPDO9_HW3.Enabled = False
                        chkTPDO10_HW3.Enabled = False
                        chkTPDO11_HW3.Enabled = False
                        chkTPDO12_HW3.Enabled = False
                        chkTPDO13_HW3.Enabled = False
                        chkTPDO14_HW3.Enabled = False
                        chkTPDO15_HW3.Enabled = False
                        chkTPDO16_HW3.Enabled = False

                    ' Index 4: the last enabled row is 5 and the first disabled row is 6. Eleven
                    ' rows are off in each half, 22 controls in all.
                    Case 4 'TPDO QTY = 5 ---> Enable COB-ID HWs of TPDO1 and TPDO2 and TPDO3 and TPDO4 and TPDO5

                        txtTPDO1_COBID3.Enabled = True
                        txtTPDO2_COBID3.Enabled = True
                        txtTPDO3_COBID3.Enabled = True
                        txtTPDO4_COBID3.Enabled = True
                        txtTPDO5_COBID3.Enabled = True
                        txtTPDO6_COBID3.Enabled = False
                        txtTPDO7_COBID3.Enabled = False
                        txtTPDO8_COBID3.Enabled = False
                        txtTPDO9_COBID3.Enabled = False
                        txtTPDO10_COBID3.Enabled = False
                        txtTPDO11_COBID3.Enabled = False
                        txtTPDO12_COBID3.Enabled = False
                        txtTPDO13_COBID3.Enabled = False
                        txtTPDO14_COBID3.Enabled = False
                        txtTPDO15_COBID3.Enabled = False
                        txtTPDO16_COBID3.Enabled = False

                        chkTPDO1_HW3.Enabled = True
                        chkTPDO2_HW3.Enabled = True
                        chkTPDO3_HW3.Enabled = True
                        chkTPDO4_HW3.Enabled = True
                        chkTPDO5_HW3.Enabled = True
                        chkTPDO6_HW3.Enabled = False
                        chkTPDO7_HW3.Enabled = False
                        chkTPDO8_HW3.Enabled = False
                        chkTPDO9_HW3.Enabled = False
                        chkTPDO10_HW3.Enabled = False
                        chkTPDO11_HW3.Enabled = False
                        chkTPDO12_HW3.Enabled = False
                        chkTPDO13_HW3.Enabled = False
                        chkTPDO14_HW3.Enabled = False
                        chkTPDO15_HW3.Enabled = False
                        chkTPDO16_HW3.Enabled = False

                    ' Index 5: rows 1 to 6 are on and rows 7 to 16 are off. That is ten disabled
                    ' rows and 20 disabled controls.
                    Case 5 'TPDO QTY = 6 ---> Enable COB-ID HWs of TPDO1 and TPDO2 and TPDO3 and TPDO4 and TPDO5 and TPDO6

                        txtTPDO1_COBID3.Enabled = True
                        txtTPDO2_COBID3.Enabled = True
                        txtTPDO3_COBID3.Enabled = True
                        txtTPDO4_COBID3.Enabled = True
                        txtTPDO5_COBID3.Enabled = True
                        txtTPDO6_COBID3.Enabled = True
                        txtTPDO7_COBID3.Enabled = False
                        txtTPDO8_COBID3.Enabled = False
                        txtTPDO9_COBID3.Enabled = False
                        txtTPDO10_COBID3.Enabled = False
                        txtTPDO11_COBID3.Enabled = False
                        txtTPDO12_COBID3.Enabled = False
                        txtTPDO13_COBID3.Enabled = False
                        txtTPDO14_COBID3.Enabled = False
                        txtTPDO15_COBID3.Enabled = False
                        txtTPDO16_COBID3.Enabled = False

                        chkTPDO1_HW3.Enabled = True
                        chkTPDO2_HW3.Enabled = True
                        chkTPDO3_HW3.Enabled = True
                        chkTPDO4_HW3.Enabled = True
                        chkTPDO5_HW3.Enabled = True
                        chkTPDO6_HW3.Enabled = True
                        chkTPDO7_HW3.Enabled = False
                        chkTPDO8_HW3.Enabled = False
                        chkTPDO9_HW3.Enabled = False
                        chkTPDO10_HW3.Enabled = False
                        chkTPDO11_HW3.Enabled = False
                        chkTPDO12_HW3.Enabled = False
                        chkTPDO13_HW3.Enabled = False
                        chkTPDO14_HW3.Enabled = False
                        chkTPDO15_HW3.Enabled = False
                        chkTPDO16_HW3.Enabled = False

                    ' Index 6: the last enabled row is 7 and the first disabled row is 8. Nine
                    ' rows, 18 controls, are disabled.
                    Case 6 'TPDO QTY = 7 ---> Enable COB-ID HWs of TPDO1 and TPDO2 and TPDO3 and TPDO4 and TPDO5 and TPDO6 and TPDO7

                        txtTPDO1_COBID3.Enabled = True
                        txtTPDO2_COBID3.Enabled = True
                        txtTPDO3_COBID3.Enabled = True
                        txtTPDO4_COBID3.Enabled = True
                        txtTPDO5_COBID3.Enabled = True
                        txtTPDO6_COBID3.Enabled = True
                        txtTPDO7_COBID3.Enabled = True
                        txtTPDO8_COBID3.Enabled = False
                        txtTPDO9_COBID3.Enabled = False
                        txtTPDO10_COBID3.Enabled = False
                        txtTPDO11_COBID3.Enabled = False
                        txtTPDO12_COBID3.Enabled = False
                        txtTPDO13_COBID3.Enabled = False
                        txtTPDO14_COBID3.Enabled = False
                        txtTPDO15_COBID3.Enabled = False
                        txtTPDO16_COBID3.Enabled = False

                        chkTPDO1_HW3.Enabled = True
                        chkTPDO2_HW3.Enabled = True
                        chkTPDO3_HW3.Enabled = True
                        chkTPDO4_HW3.Enabled = True
                        chkTPDO5_HW3.Enabled = True
                        chkTPDO6_HW3.Enabled = True
                        chkTPDO7_HW3.Enabled = True
                        chkTPDO8_HW3.Enabled = False
                        chkTPDO9_HW3.Enabled = False
                        chkTPDO10_HW3.Enabled = False
                        chkTPDO11_HW3.Enabled = False
                        chkTPDO12_HW3.Enabled = False
                        chkTPDO13_HW3.Enabled = False
                        chkTPDO14_HW3.Enabled = False
                        chkTPDO15_HW3.Enabled = False
                        chkTPDO16_HW3.Enabled = False

                    ' Index 7: the last enabled row is 8 and the first disabled row is 9. Eight
                    ' rows are off and eight on.
                    Case 7 'TPDO QTY = 8 ---> Enable COB-ID HWs of TPDO1 and TPDO2 and TPDO3 and TPDO4 and TPDO5 and TPDO6 and TPDO7 and TPDO8

                        txtTPDO1_COBID3.Enabled = True
                        txtTPDO2_COBID3.Enabled = True
                        txtTPDO3_COBID3.Enabled = True
                        txtTPDO4_COBID3.Enabled = True
                        txtTPDO5_COBID3.Enabled = True
                        txtTPDO6_COBID3.Enabled = True
                        txtTPDO7_COBID3.Enabled = True
                        txtTPDO8_COBID3.Enabled = True
                        txtTPDO9_COBID3.Enabled = False
                        txtTPDO10_COBID3.Enabled = False
                        txtTPDO11_COBID3.Enabled = False
                        txtTPDO12_COBID3.Enabled = False
                        txtTPDO13_COBID3.Enabled = False
                        txtTPDO14_COBID3.Enabled = False
                        txtTPDO15_COBID3.Enabled = False
                        txtTPDO16_COBID3.Enabled = False

                        chkTPDO1_HW3.Enabled = True
                        chkTPDO2_HW3.Enabled = True
                        chkTPDO3_HW3.Enabled = True
                        chkTPDO4_HW3.Enabled = True
                        chkTPDO5_HW3.Enabled = True
                        chkTPDO6_HW3.Enabled = True
                        chkTPDO7_HW3.Enabled = True
                        chkTPDO8_HW3.Enabled = True
                        chkTPDO9_HW3.Enabled = False
                        chkTPDO10_HW3.Enabled = False
                        chkTPDO11_HW3.Enabled = False
                        chkTPDO12_HW3.Enabled = False
                        chkTPDO13_HW3.Enabled = False
                        chkTPDO14_HW3.Enabled = False
                        chkTPDO15_HW3.Enabled = False
                        chkTPDO16_HW3.Enabled = False

                    ' Index 8: the last enabled row is 9 and the first disabled row is 10. Seven
                    ' rows are off, 14 controls disabled.
                    Case 8 'TPDO QTY = 9 ---> Enable COB-ID HWs of TPDO1 and TPDO2 and TPDO3 and TPDO4 and TPDO5 and TPDO6 and TPDO7 and TPDO8 and TPDO9

                        txtTPDO1_COBID3.Enabled = True
                        txtTPDO2_COBID3.Enabled = True
                        txtTPDO3_COBID3.Enabled = True
                        txtTPDO4_COBID3.Enabled = True
                        txtTPDO5_COBID3.Enabled = True
                        txtTPDO6_COBID3.Enabled = True
                        txtTPDO7_COBID3.Enabled = True
                        txtTPDO8_COBID3.Enabled = True
                        txtTPDO9_COBID3.Enabled = True
                        txtTPDO10_COBID3.Enabled = False
                        txtTPDO11_COBID3.Enabled = False
                        txtTPDO12_COBID3.Enabled = False
                        txtTPDO13_COBID3.Enabled = False
                        txtTPDO14_COBID3.Enabled = False
                        txtTPDO15_COBID3.Enabled = False
                        txtTPDO16_COBID3.Enabled = False

                        chkTPDO1_HW3.Enabled = True
                        chkTPDO2_HW3.Enabled = True
                        chkTPDO3_HW3.Enabled = True
                        chkTPDO4_HW3.Enabled = True
                        chkTPDO5_HW3.Enabled = True
                        chkTPDO6_HW3.Enabled = True
                        chkTPDO7_HW3.Enabled = True
                        chkTPDO8_HW3.Enabled = True
                        chkTPDO9_HW3.Enabled = True
                        chkTPDO10_HW3.Enabled = False
                        chkTPDO11_HW3.Enabled = False
                        chkTPDO12_HW3.Enabled = False
                        chkTPDO13_HW3.Enabled = False
                        chkTPDO14_HW3.Enabled = False
                        chkTPDO15_HW3.Enabled = False
                        chkTPDO16_HW3.Enabled = False

                    ' Index 9: the last enabled row is 10 and the first disabled row is 11. Six
                    ' rows, 12 controls, are off.
                    Case 9 'TPDO QTY = 10 ---> Enable COB-ID HWs of TPDO1 and TPDO2 and TPDO3 and TPDO4 and TPDO5 and TPDO6 and TPDO7 and TPDO8 and TPDO9 and TPDO10

                        txtTPDO1_COBID3.Enabled = True
                        txtTPDO2_COBID3.Enabled = True
                        txtTPDO3_COBID3.Enabled = True
                        txtTPDO4_COBID3.Enabled = True
                        txtTPDO5_COBID3.Enabled = True
                        txtTPDO6_COBID3.Enabled = True
                        txtTPDO7_COBID3.Enabled = True
                        txtTPDO8_COBID3.Enabled = True
                        txtTPDO9_COBID3.Enabled = True
                        txtTPDO10_COBID3.Enabled = True
                        txtTPDO11_COBID3.Enabled = False
                        txtTPDO12_COBID3.Enabled = False
                        txtTPDO13_COBID3.Enabled = False
                        txtTPDO14_COBID3.Enabled = False
                        txtTPDO15_COBID3.Enabled = False
                        txtTPDO16_COBID3.Enabled = False

                        chkTPDO1_HW3.Enabled = True
                        chkTPDO2_HW3.Enabled = True
                        chkTPDO3_HW3.Enabled = True
                        chkTPDO4_HW3.Enabled = True
                        chkTPDO5_HW3.Enabled = True
                        chkTPDO6_HW3.Enabled = True
                        chkTPDO7_HW3.Enabled = True
                        chkTPDO8_HW3.Enabled = True
                        chkTPDO9_HW3.Enabled = True
                        chkTPDO10_HW3.Enabled = True
                        chkTPDO11_HW3.Enabled = False
                        chkTPDO12_HW3.Enabled = False
                        chkTPDO13_HW3.Enabled = False
                        chkTPDO14_HW3.Enabled = False
                        chkTPDO15_HW3.Enabled = False
                        chkTPDO16_HW3.Enabled = False

                    ' Index 10: the last enabled row is 11 and the first disabled row is 12. Five
                    ' rows, 10 controls, are off.
                    Case 10 'TPDO QTY = 11 ---> Enable COB-ID HWs of TPDO1 and TPDO2 and TPDO3 and TPDO4 and TPDO5 and TPDO6 and TPDO7 and TPDO8 and TPDO9 and TPDO10 and TPDO11

                        txtTPDO1_COBID3.Enabled = True
                        txtTPDO2_COBID3.Enabled = True
                        txtTPDO3_COBID3.Enabled = True
                        txtTPDO4_COBID3.Enabled = True
                        txtTPDO5_COBID3.Enabled = True
                        txtTPDO6_COBID3.Enabled = True
                        txtTPDO7_COBID3.Enabled = True
                        txtTPDO8_COBID3.Enabled = True
                        txtTPDO9_COBID3.Enabled = True
                        txtTPDO10_COBID3.Enabled = True
                        txtTPDO11_COBID3.Enabled = True
                        txtTPDO12_COBID3.Enabled = False
                        txtTPDO13_COBID3.Enabled = False
                        txtTPDO14_COBID3.Enabled = False
                        txtTPDO15_COBID3.Enabled = False
                        txtTPDO16_COBID3.Enabled = False

                        chkTPDO1_HW3.Enabled = True
                        chkTPDO2_HW3.Enabled = True
                        chkTPDO3_HW3.Enabled = True
                        chkTPDO4_HW3.Enabled = True
                        chkTPDO5_HW3.Enabled = True
                        chkTPDO6_HW3.Enabled = True
                        chkTPDO7_HW3.Enabled = True
                        chkTPDO8_HW3.Enabled = True
                        chkTPDO9_HW3.Enabled = True
                        chkTPDO10_HW3.Enabled = True
                        chkTPDO11_HW3.Enabled = True
                        chkTPDO12_HW3.Enabled = False
                        chkTPDO13_HW3.Enabled = False
                        chkTPDO14_HW3.Enabled = False
                        chkTPDO15_HW3.Enabled = False
                        chkTPDO16_HW3.Enabled = False

                    ' Index 11: the last enabled row is 12 and the first disabled row is 13. Four
                    ' rows, 8 controls, are off.
                    Case 11 'TPDO QTY = 12 ---> Enable COB-ID HWs of TPDO1 and TPDO2 and TPDO3 and TPDO4 and TPDO5 and TPDO6 and TPDO7 and TPDO8 and TPDO9 and TPDO10 and TPDO11 and TPDO12

                        txtTPDO1_COBID3.Enabled = True
                        txtTPDO2_COBID3.Enabled = True
                        txtTPDO3_COBID3.Enabled = True
                        txtTPDO4_COBID3.Enabled = True
                        txtTPDO5_COBID3.Enabled = True
                        txtTPDO6_COBID3.Enabled = True
                        txtTPDO7_COBID3.Enabled = True
                        txtTPDO8_COBID3.Enabled = True
                        txtTPDO9_COBID3.Enabled = True
                        txtTPDO10_COBID3.Enabled = True
                        txtTPDO11_COBID3.Enabled = True
                        txtTPDO12_COBID3.Enabled = True
                        txtTPDO13_COBID3.Enabled = False
                        txtTPDO14_COBID3.Enabled = False
                        txtTPDO15_COBID3.Enabled = False
                        txtTPDO16_COBID3.Enabled = False

                        chkTPDO1_HW3.Enabled = True
                        chkTPDO2_HW3.Enabled = True
                        chkTPDO3_HW3.Enabled = True
                        chkTPDO4_HW3.Enabled = True
                        chkTPDO5_HW3.Enabled = True
                        chkTPDO6_HW3.Enabled = True
                        chkTPDO7_HW3.Enabled = True
                        chkTPDO8_HW3.Enabled = True
                        chkTPDO9_HW3.Enabled = True
                        chkTPDO10_HW3.Enabled = True
                        chkTPDO11_HW3.Enabled = True
                        chkTPDO12_HW3.Enabled = True
                        chkTPDO13_HW3.Enabled = False
                        chkTPDO14_HW3.Enabled = False
                        chkTPDO15_HW3.Enabled = False
                        chkTPDO16_HW3.Enabled = False

                    ' Index 12: the last enabled row is 13 and the first disabled row is 14. Three
                    ' rows are off, 6 controls disabled.
                    Case 12 'TPDO QTY = 13 ---> Enable COB-ID HWs of TPDO1 and TPDO2 and TPDO3 and TPDO4 and TPDO5 and TPDO6 and TPDO7 and TPDO8 and TPDO9 and TPDO10 and TPDO11 and TPDO12 and TPDO13

                        txtTPDO1_COBID3.Enabled = True
                        txtTPDO2_COBID3.Enabled = True
                        txtTPDO3_COBID3.Enabled = True
                        txtTPDO4_COBID3.Enabled = True
                        txtTPDO5_COBID3.Enabled = True
                        txtTPDO6_COBID3.Enabled = True
                        txtTPDO7_COBID3.Enabled = True
                        txtTPDO8_COBID3.Enabled = True
                        txtTPDO9_COBID3.Enabled = True
                        txtTPDO10_COBID3.Enabled = True
                        txtTPDO11_COBID3.Enabled = True
                        txtTPDO12_COBID3.Enabled = True
                        txtTPDO13_COBID3.Enabled = True
                        txtTPDO14_COBID3.Enabled = False
                        txtTPDO15_COBID3.Enabled = False
                        txtTPDO16_COBID3.Enabled = False

                        chkTPDO1_HW3.Enabled = True
                        chkTPDO2_HW3.Enabled = True
                        chkTPDO3_HW3.Enabled = True
                        chkTPDO4_HW3.Enabled = True
                        chkTPDO5_HW3.Enabled = True
                        chkTPDO6_HW3.Enabled = True
                        chkTPDO7_HW3.Enabled = True
                        chkTPDO8_HW3.Enabled = True
                        chkTPDO9_HW3.Enabled = True
                        chkTPDO10_HW3.Enabled = True
                        chkTPDO11_HW3.Enabled = True
                        chkTPDO12_HW3.Enabled = True
                        chkTPDO13_HW3.Enabled = True
                        chkTPDO14_HW3.Enabled = False
                        chkTPDO15_HW3.Enabled = False
                        chkTPDO16_HW3.Enabled = False

                    ' Index 13: the last enabled row is 14 and the first disabled row is 15. Two
                    ' rows, 4 controls, are off.
                    Case 13 'TPDO QTY = 14 ---> Enable COB-ID HWs of TPDO1 and TPDO2 and TPDO3 and TPDO4 and TPDO5 and TPDO6 and TPDO7 and TPDO8 and TPDO9 and TPDO10 and TPDO11 and TPDO12 and TPDO13 and TPDO14

                        txtTPDO1_COBID3.Enabled = True
                        txtTPDO2_COBID3.Enabled = True
                        txtTPDO3_COBID3.Enabled = True
                        txtTPDO4_COBID3.Enabled = True
                        txtTPDO5_COBID3.Enabled = True
                        txtTPDO6_COBID3.Enabled = True
                        txtTPDO7_COBID3.Enabled = True
                        txtTPDO8_COBID3.Enabled = True
                        txtTPDO9_COBID3.Enabled = True
                        txtTPDO10_COBID3.Enabled = True
                        txtTPDO11_COBID3.Enabled = True
                        txtTPDO12_COBID3.Enabled = True
                        txtTPDO13_COBID3.Enabled = True
                        txtTPDO14_COBID3.Enabled = True
                        txtTPDO15_COBID3.Enabled = False
                        txtTPDO16_COBID3.Enabled = False

                        chkTPDO1_HW3.Enabled = True
                        chkTPDO2_HW3.Enabled = True
                        chkTPDO3_HW3.Enabled = True
                        chkTPDO4_HW3.Enabled = True
                        chkTPDO5_HW3.Enabled = True
                        chkTPDO6_HW3.Enabled = True
                        chkTPDO7_HW3.Enabled = True
                        chkTPDO8_HW3.Enabled = True
                        chkTPDO9_HW3.Enabled = True
                        chkTPDO10_HW3.Enabled = True
                        chkTPDO11_HW3.Enabled = True
                        chkTPDO12_HW3.Enabled = True
                        chkTPDO13_HW3.Enabled = True
                        chkTPDO14_HW3.Enabled = True
                        chkTPDO15_HW3.Enabled = False
                        chkTPDO16_HW3.Enabled = False

                    ' Index 14: the last enabled row is 15 and the first disabled row is 14 + 2 =
                    ' 16, the final row. So one text box and one check box are off.
                    Case 14 'TPDO QTY = 15 ---> Enable COB-ID HWs of TPDO1 and TPDO2 and TPDO3 and TPDO4 and TPDO5 and TPDO6 and TPDO7 and TPDO8 and TPDO9 and TPDO10 and TPDO11 and TPDO12 and TPDO13 and TPDO14 and TPDO15

                        txtTPDO1_COBID3.Enabled = True
                        txtTPDO2_COBID3.Enabled = True
                        txtTPDO3_COBID3.Enabled = True
                        txtTPDO4_COBID3.Enabled = True
                        txtTPDO5_COBID3.Enabled = True
                        txtTPDO6_COBID3.Enabled = True
                        txtTPDO7_COBID3.Enabled = True
                        txtTPDO8_COBID3.Enabled = True
                        txtTPDO9_COBID3.Enabled = True
                        txtTPDO10_COBID3.Enabled = True
                        txtTPDO11_COBID3.Enabled = True
                        txtTPDO12_COBID3.Enabled = True
                        txtTPDO13_COBID3.Enabled = True
                        txtTPDO14_COBID3.Enabled = True
                        txtTPDO15_COBID3.Enabled = True
                        txtTPDO16_COBID3.Enabled = False

                        chkTPDO1_HW3.Enabled = True
                        chkTPDO2_HW3.Enabled = True
                        chkTPDO3_HW3.Enabled = True
                        chkTPDO4_HW3.Enabled = True
                        chkTPDO5_HW3.Enabled = True
                        chkTPDO6_HW3.Enabled = True
                        chkTPDO7_HW3.Enabled = True
                        chkTPDO8_HW3.Enabled = True
                        chkTPDO9_HW3.Enabled = True
                        chkTPDO10_HW3.Enabled = True
                        chkTPDO11_HW3.Enabled = True
                        chkTPDO12_HW3.Enabled = True
                        chkTPDO13_HW3.Enabled = True
                        chkTPDO14_HW3.Enabled = True
                        chkTPDO15_HW3.Enabled = True
                        chkTPDO16_HW3.Enabled = False

                    ' Index 15: the last enabled row is 15 + 1 = 16, the final row. There is no
                    ' first disabled row, and the whole of column 3 is on.
                    Case 15 'TPDO QTY = 16 ---> Enable COB-ID HWs of TPDO1 and TPDO2 and TPDO3 and TPDO4 and TPDO5 and TPDO6 and TPDO7 and TPDO8 and TPDO9 and TPDO10 and TPDO11 and TPDO12 and TPDO13 and TPDO14 and TPDO15 and TPDO16

                        txtTPDO1_COBID3.Enabled = True
                        txtTPDO2_COBID3.Enabled = True
                        txtTPDO3_COBID3.Enabled = True
                        txtTPDO4_COBID3.Enabled = True
                        txtTPDO5_COBID3.Enabled = True
                        txtTPDO6_COBID3.Enabled = True
                        txtTPDO7_COBID3.Enabled = True
                        txtTPDO8_COBID3.Enabled = True
                        txtTPDO9_COBID3.Enabled = True
                        txtTPDO10_COBID3.Enabled = True
                        txtTPDO11_COBID3.Enabled = True
                        txtTPDO12_COBID3.Enabled = True
                        txtTPDO13_COBID3.Enabled = True
                        txtTPDO14_COBID3.Enabled = True
                        txtTPDO15_COBID3.Enabled = True
                        txtTPDO16_COBID3.Enabled = True

                        chkTPDO1_HW3.Enabled = True
                        chkTPDO2_HW3.Enabled = True
                        chkTPDO3_HW3.Enabled = True
                        chkTPDO4_HW3.Enabled = True
                        chkTPDO5_HW3.Enabled = True
                        chkTPDO6_HW3.Enabled = True
                        chkTPDO7_HW3.Enabled = True
                        chkTPDO8_HW3.Enabled = True
                        chkTPDO9_HW3.Enabled = True
                        chkTPDO10_HW3.Enabled = True
                        chkTPDO11_HW3.Enabled = True
                        chkTPDO12_HW3.Enabled = True
                        chkTPDO13_HW3.Enabled = True
                        chkTPDO14_HW3.Enabled = True
                        chkTPDO15_HW3.Enabled = True
                        chkTPDO16_HW3.Enabled = True

                End Select

            ' Column 4, with controls ending in COBID4 and HW4, is the last branch of the outer
            ' Select. That Select has no Case Else, so a sender whose Name matches none of the
            ' four strings is ignored without error.
            Case "cmbTPDO_QTY4"

                ' As in the other columns, the combo box's text is never read, only its
                ' SelectedIndex. The labels shown in the list can change freely as long as their
                ' order still maps index n to quantity n + 1.
                Select Case (sender.SelectedIndex)

                    ' Index 0 for column 4: of the 32 controls, only TPDO1's text box and HW4
                    ' check box remain usable. The user cannot type into or tick the other fifteen
                    ' rows, but their contents are kept.
                    Case 0 'TPDO QTY = 1 ---> Enable COB-ID HWs of TPDO1 Only

                        ' Setting Enabled from code does not raise SelectedIndexChanged, so none
                        ' of these assignments can re-enter this handler.
                        txtTPDO1_COBID4.Enabled = True
                        txtTPDO2_COBID4.Enabled = False
                        txtTPDO3_COBID4.Enabled = False
                        txtTPDO4_COBID4.Enabled = False
                        txtTPDO5_COBID4.Enabled = False
                        txtTPDO6_COBID4.Enabled = False
                        txtTPDO7_COBID4.Enabled = False
                        txtTPDO8_COBID4.Enabled = False
                        txtTPDO9_COBID4.Enabled = False
                        txtTPDO10_COBID4.Enabled = False
                        txtTPDO11_COBID4.Enabled = False
                        txtTPDO12_COBID4.Enabled = False
                        txtTPDO13_COBID4.Enabled = False
                        txtTPDO14_COBID4.Enabled = False
                        txtTPDO15_COBID4.Enabled = False
                        txtTPDO16_COBID4.Enabled = False

                        ' The HW4 check boxes take the same sixteen values as the COBID4 text
                        ' boxes just above. Pairing them by row number keeps a TPDO's two settings
                        ' either both open or both closed.
                        chkTPDO1_HW4.Enabled = True
                        chkTPDO2_HW4.Enabled = False
                        chkTPDO3_HW4.Enabled = False
                        chkTPDO4_HW4.Enabled = False
                        chkTPDO5_HW4.Enabled = False
                        chkTPDO6_HW4.Enabled = False
                        chkTPDO7_HW4.Enabled = False
                        chkTPDO8_HW4.Enabled = False
                        chkTPDO9_HW4.Enabled = False
                        chkTPDO10_HW4.Enabled = False
                        chkTPDO11_HW4.Enabled = False
                        chkTPDO12_HW4.Enabled = False
                        chkTPDO13_HW4.Enabled = False
                        chkTPDO14_HW4.Enabled = False
                        chkTPDO15_HW4.Enabled = False
                        chkTPDO16_HW4.Enabled = False

                    ' Index 1: two rows are usable, TPDO1 and TPDO2, and 28 controls are greyed
                    ' out.
                    Case 1 'TPDO QTY = 2 ---> Enable COB-ID HWs of TPDO1 and TPDO2

                        txtTPDO1_COBID4.Enabled = True
                        txtTPDO2_COBID4.Enabled = True
                        txtTPDO3_COBID4.Enabled = False
                        txtTPDO4_COBID4.Enabled = False
                        txtTPDO5_COBID4.Enabled = False
                        txtTPDO6_COBID4.Enabled = False
                        txtTPDO7_COBID4.Enabled = False
                        txtTPDO8_COBID4.Enabled = False
                        txtTPDO9_COBID4.Enabled = False
                        txtTPDO10_COBID4.Enabled = False
                        txtTPDO11_COBID4.Enabled = False
                        txtTPDO12_COBID4.Enabled = False
                        txtTPDO13_COBID4.Enabled = False
                        txtTPDO14_COBID4.Enabled = False
                        txtTPDO15_COBID4.Enabled = False
                        txtTPDO16_COBID4.Enabled = False

                        chkTPDO1_HW4.Enabled = True
                        chkTPDO2_HW4.Enabled = True
                        chkTPDO3_HW4.Enabled = False
                        chkTPDO4_HW4.Enabled = False
                        chkTPDO5_HW4.Enabled = False
                        chkTPDO6_HW4.Enabled = False
                        chkTPDO7_HW4.Enabled = False
                        chkTPDO8_HW4.Enabled = False
                        chkTPDO9_HW4.Enabled = False
                        chkTPDO10_HW4.Enabled = False
                        chkTPDO11_HW4.Enabled = False
                        chkTPDO12_HW4.Enabled = False
                        chkTPDO13_HW4.Enabled = False
                        chkTPDO14_HW4.Enabled = False
                        chkTPDO15_HW4.Enabled = False
                        chkTPDO16_HW4.Enabled = False

                    ' Index 2: three rows are usable. Raising the quantity to this from index 0
                    ' re-enables TPDO2 and TPDO3 with whatever COB-ID text and tick they had
                    ' before they were disabled.
                    Case 2 'TPDO QTY = 3 ---> Enable COB-ID HWs of TPDO1 and TPDO2 and TPDO3

                        txtTPDO1_COBID4.Enabled = True
                        txtTPDO2_COBID4.Enabled = True
                        txtTPDO3_COBID4.Enabled = True
                        txtTPDO4_COBID4.Enabled = False
                        txtTPDO5_COBID4.Enabled = False
                        txtTPDO6_COBID4.Enabled = False
                        txtTPDO7_COBID4.Enabled = False
                        txtTPDO8_COBID4.Enabled = False
                        txtTPDO9_COBID4.Enabled = False
                        txtTPDO10_COBID4.Enabled = False
                        txtTPDO11_COBID4.Enabled = False
                        txtTPDO12_COBID4.Enabled = False
                        txtTPDO13_COBID4.Enabled = False
                        txtTPDO14_COBID4.Enabled = False
                        txtTPDO15_COBID4.Enabled = False
                        txtTPDO16_COBID4.Enabled = False

                        chkTPDO1_HW4.Enabled = True
                        chkTPDO2_HW4.Enabled = True
                        chkTPDO3_HW4.Enabled = True
                        chkTPDO4_HW4.Enabled = False
                        chkTPDO5_HW4.Enabled = False
                        chkTPDO6_HW4.Enabled = False
                        chkTPDO7_HW4.Enabled = False
                        chkTPDO8_HW4.Enabled = False
                        chkTPDO9_HW4.Enabled = False
                        chkTPDO10_HW4.Enabled = False
                        chkTPDO11_HW4.Enabled = False
                        chkTPDO12_HW4.Enabled = False
                        chkTPDO13_HW4.Enabled = False
                        chkTPDO14_HW4.Enabled = False
                        chkTPDO15_HW4.Enabled = False
                        chkTPDO16_HW4.Enabled = False

                    ' Index 3: four rows are usable and 24 controls are disabled in column 4.
                    Case 3 'TPDO QTY = 4 ---> Enable COB-ID HWs of TPDO1 and TPDO2 and TPDO3 and TPDO4

                        txtTPDO1_COBID4.Enabled = True
                        txtTPDO2_COBID4.Enabled = True
                        txtTPDO3_COBID4.Enabled = True
                        txtTPDO4_COBID4.Enabled = True
                        txtTPDO5_COBID4.Enabled = False
                        txtTPDO6_COBID4.Enabled = False
                        txtTPDO7_COBID4.Enabled = False
                        txtTPDO8_COBID4.Enabled = False
                        txtTPDO9_COBID4.Enabled = False
                        txtTPDO10_COBID4.Enabled = False
                        txtTPDO11_COBID4.Enabled = False
                        txtTPDO12_COBID4.Enabled = False
                        txtTPDO13_COBID4.Enabled = False
                        txtTPDO14_COBID4.Enabled = False
                        txtTPDO15_COBID4.Enabled = False
                        txtTPDO16_COBID4.Enabled = False

                        chkTPDO1_HW4.Enabled = True
                        chkTPDO2_HW4.Enabled = True
                        chkTPDO3_HW4.Enabled = True
                        chkTPDO4_HW4.Enabled = True
                        chkTPDO5_HW4.Enabled = False
                        chkTPDO6_HW4.Enabled = False
                        chkTPDO7_HW4.Enabled = False
                        chkTPDO8_HW4.Enabled = False
                        chkTPDO9_HW4.Enabled = False
                        chkTPDO10_HW4.Enabled = False
                        chkTPDO11_HW4.Enabled = False
                        chkTPDO12_HW4.Enabled = False
                        chkTPDO13_HW4.Enabled = False
                        chkTPDO14_HW4.Enabled = False
                        chkTPDO15_HW4.Enabled = False
                        chkTPDO16_HW4.Enabled = False

                    ' Index 4: five rows are usable, TPDO1 to TPDO5, and eleven are disabled.
                    Case 4 'TPDO QTY = 5 ---> Enable COB-ID HWs of TPDO1 and TPDO2 and TPDO3 and TPDO4 and TPDO5

                        txtTPDO1_COBID4.Enabled = True
                        txtTPDO2_COBID4.Enabled = True
                        txtTPDO3_COBID4.Enabled = True
                        txtTPDO4_COBID4.Enabled = True
                        txtTPDO5_COBID4.Enabled = True
                        txtTPDO6_COBID4.Enabled = False
                        txtTPDO7_COBID4.Enabled = False
                        txtTPDO8_COBID4.Enabled = False
                        txtTPDO9_COBID4.Enabled = False
                        txtTPDO10_COBID4.Enabled = False
                        txtTPDO11_COBID4.Enabled = False
                        txtTPDO12_COBID4.Enabled = False
                        txtTPDO13_COBID4.Enabled = False
                        txtTPDO14_COBID4.Enabled = False
                        txtTPDO15_COBID4.Enabled = False
                        txtTPDO16_COBID4.Enabled = False

                        chkTPDO1_HW4.Enabled = True
                        chkTPDO2_HW4.Enabled = True
                        chkTPDO3_HW4.Enabled = True
                        chkTPDO4_HW4.Enabled = True
                        chkTPDO5_HW4.Enabled = True
                        chkTPDO6_HW4.Enabled = False
                        chkTPDO7_HW4.Enabled = False
                        chkTPDO8_HW4.Enabled = False
                        chkTPDO9_HW4.Enabled = False
                        chkTPDO10_HW4.Enabled = False
                        chkTPDO11_HW4.Enabled = False
                        chkTPDO12_HW4.Enabled = False
                        chkTPDO13_HW4.Enabled = False
                        chkTPDO14_HW4.Enabled = False
                        chkTPDO15_HW4.Enabled = False
                        chkTPDO16_HW4.Enabled = False

                    ' Index 5: six rows are usable and ten disabled. Only 12 of the 32 controls
                    ' respond to input.
                    Case 5 'TPDO QTY = 6 ---> Enable COB-ID HWs of TPDO1 and TPDO2 and TPDO3 and TPDO4 and TPDO5 and TPDO6

                        txtTPDO1_COBID4.Enabled = True
                        txtTPDO2_COBID4.Enabled = True
                        txtTPDO3_COBID4.Enabled = True
                        txtTPDO4_COBID4.Enabled = True
                        txtTPDO5_COBID4.Enabled = True
                        txtTPDO6_COBID4.Enabled = True
                        txtTPDO7_COBID4.Enabled = False
                        txtTPDO8_COBID4.Enabled = False
                        txtTPDO9_COBID4.Enabled = False
                        txtTPDO10_COBID4.Enabled = False
                        txtTPDO11_COBID4.Enabled = False
                        txtTPDO12_COBID4.Enabled = False
                        txtTPDO13_COBID4.Enabled = False
                        txtTPDO14_COBID4.Enabled = False
                        txtTPDO15_COBID4.Enabled = False
                        txtTPDO16_COBID4.Enabled = False

                        chkTPDO1_HW4.Enabled = True
                        chkTPDO2_HW4.Enabled = True
                        chkTPDO3_HW4.Enabled = True
                        chkTPDO4_HW4.Enabled = True
                        chkTPDO5_HW4.Enabled = True
                        chkTPDO6_HW4.Enabled = True
                        chkTPDO7_HW4.Enabled = False
                        chkTPDO8_HW4.Enabled = False
                        chkTPDO9_HW4.Enabled = False
                        chkTPDO10_HW4.Enabled = False
                        chkTPDO11_HW4.Enabled = False
                        chkTPDO12_HW4.Enabled = False
                        chkTPDO13_HW4.Enabled = False
                        chkTPDO14_HW4.Enabled = False
                        chkTPDO15_HW4.Enabled = False
                        chkTPDO16_HW4.Enabled = False

                    ' Index 6: seven rows are usable and nine disabled, with 14 controls on.
                    Case 6 'TPDO QTY = 7 ---> Enable COB-ID HWs of TPDO1 and TPDO2 and TPDO3 and TPDO4 and TPDO5 and TPDO6 and TPDO7

                        txtTPDO1_COBID4.Enabled = True
                        txtTPDO2_COBID4.Enabled = True
                        txtTPDO3_COBID4.Enabled = True
                        txtTPDO4_COBID4.Enabled = True
                        txtTPDO5_COBID4.Enabled = True
                        txtTPDO6_COBID4.Enabled = True
                        txtTPDO7_COBID4.Enabled = True
                        txtTPDO8_COBID4.Enabled = False
                        txtTPDO9_COBID4.Enabled = False
                        txtTPDO10_COBID4.Enabled = False
                        txtTPDO11_COBID4.Enabled = False
                        txtTPDO12_COBID4.Enabled = False
                        txtTPDO13_COBID4.Enabled = False
                        txtTPDO14_COBID4.Enabled = False
                        txtTPDO15_COBID4.Enabled = False
                        txtTPDO16_COBID4.Enabled = False

                        chkTPDO1_HW4.Enabled = True
                        chkTPDO2_HW4.Enabled = True
                        chkTPDO3_HW4.Enabled = True
                        chkTPDO4_HW4.Enabled = True
                        chkTPDO5_HW4.Enabled = True
                        chkTPDO6_HW4.Enabled = True
                        chkTPDO7_HW4.Enabled = True
                        chkTPDO8_HW4.Enabled = False
                        chkTPDO9_HW4.Enabled = False
                        chkTPDO10_HW4.Enabled = False
                        chkTPDO11_HW4.Enabled = False
                        chkTPDO12_HW4.Enabled = False
                        chkTPDO13_HW4.Enabled = False
                        chkTPDO14_HW4.Enabled = False
                        chkTPDO15_HW4.Enabled = False
                        chkTPDO16_HW4.Enabled = False

                    ' Index 7: eight rows each way, the midpoint of the sixteen choices.
                    Case 7 'TPDO QTY = 8 ---> Enable COB-ID HWs of TPDO1 and TPDO2 and TPDO3 and TPDO4 and TPDO5 and TPDO6 and TPDO7 and TPDO8

                        txtTPDO1_COBID4.Enabled = True
                        txtTPDO2_COBID4.Enabled = True
                        txtTPDO3_COBID4.Enabled = True
                        txtTPDO4_COBID4.Enabled = True
                        txtTPDO5_COBID4.Enabled = True
                        txtTPDO6_COBID4.Enabled = True
                        txtTPDO7_COBID4.Enabled = True
                        txtTPDO8_COBID4.Enabled = True
                        txtTPDO9_COBID4.Enabled = False
                        txtTPDO10_COBID4.Enabled = False
                        txtTPDO11_COBID4.Enabled = False
                        txtTPDO12_COBID4.Enabled = False
                        txtTPDO13_COBID4.Enabled = False
                        txtTPDO14_COBID4.Enabled = False
                        txtTPDO15_COBID4.Enabled = False
                        txtTPDO16_COBID4.Enabled = False

                        chkTPDO1_HW4.Enabled = True
                        chkTPDO2_HW4.Enabled = True
                        chkTPDO3_HW4.Enabled = True
                        chkTPDO4_HW4.Enabled = True
                        chkTPDO5_HW4.Enabled = True
                        chkTPDO6_HW4.Enabled = True
                        chkTPDO7_HW4.Enabled = True
                        chkTPDO8_HW4.Enabled = True
                        chkTPDO9_HW4.Enabled = False
                        chkTPDO10_HW4.Enabled = False
                        chkTPDO11_HW4.Enabled = False
                        chkTPDO12_HW4.Enabled = False
                        chkTPDO13_HW4.Enabled = False
                        chkTPDO14_HW4.Enabled = False
                        chkTPDO15_HW4.Enabled = False
                        chkTPDO16_HW4.Enabled = False

                    ' Index 8: nine rows are usable and seven disabled.
                    Case 8 'TPDO QTY = 9 ---> Enable COB-ID HWs of TPDO1 and TPDO2 and TPDO3 and TPDO4 and TPDO5 and TPDO6 and TPDO7 and TPDO8 and TPDO9

                        txtTPDO1_COBID4.Enabled = True
                        txtTPDO2_COBID4.Enabled = True
                        txtTPDO3_COBID4.Enabled = True
                        txtTPDO4_COBID4.Enabled = True
                        txtTPDO5_COBID4.Enabled = True
                        txtTPDO6_COBID4.Enabled = True
                        txtTPDO7_COBID4.Enabled = True
                        txtTPDO8_COBID4.Enabled = True
                        txtTPDO9_COBID4.Enabled = True
                        txtTPDO10_COBID4.Enabled = False
                        txtTPDO11_COBID4.Enabled = False
                        txtTPDO12_COBID4.Enabled = False
                        txtTPDO13_COBID4.Enabled = False
                        txtTPDO14_COBID4.Enabled = False
                        txtTPDO15_COBID4.Enabled = False
                        txtTPDO16_COBID4.Enabled = False

                        chkTPDO1_HW4.Enabled = True
                        chkTPDO2_HW4.Enabled = True
                        chkTPDO3_HW4.Enabled = True
                        chkTPDO4_HW4.Enabled = True
                        chkTPDO5_HW4.Enabled = True
                        chkTPDO6_HW4.Enabled = True
                        chkTPDO7_HW4.Enabled = True
                        chkTPDO8_HW4.Enabled = True
                        chkTPDO9_HW4.Enabled = True
                        chkTPDO10_HW4.Enabled = False
                        chkTPDO11_HW4.Enabled = False
                        chkTPDO12_HW4.Enabled = False
                        chkTPDO13_HW4.Enabled = False
                        chkTPDO14_HW4.Enabled = False
                        chkTPDO15_HW4.Enabled = False
                        chkTPDO16_HW4.Enabled = False

                    ' Index 9: ten rows are usable, and TPDO11 to TPDO16, twelve controls, are
                    ' disabled.
                    Case 9 'TPDO QTY = 10 ---> Enable COB-ID HWs of TPDO1 and TPDO2 and TPDO3 and TPDO4 and TPDO5 and TPDO6 and TPDO7 and TPDO8 and TPDO9 and TPDO10

                        txtTPDO1_COBID4.Enabled = True
                        txtTPDO2_COBID4.Enabled = True
                        txtTPDO3_COBID4.Enabled = True
                        txtTPDO4_COBID4.Enabled = True
                        txtTPDO5_COBID4.Enabled = True
                        txtTPDO6_COBID4.Enabled = True
                        txtTPDO7_COBID4.Enabled = True
                        txtTPDO8_COBID4.Enabled = True
                        txtTPDO9_COBID4.Enabled = True
                        txtTPDO10_COBID4.Enabled = True
                        txtTPDO11_COBID4.Enabled = False
                        txtTPDO12_COBID4.Enabled = False
                        txtTPDO13_COBID4.Enabled = False
                        txtTPDO14_COBID4.Enabled = False
                        txtTPDO15_COBID4.Enabled = False
                        txtTPDO16_COBID4.Enabled = False

                        chkTPDO1_HW4.Enabled = True
                        chkTPDO2_HW4.Enabled = True
                        chkTPDO3_HW4.Enabled = True
                        chkTPDO4_HW4.Enabled = True
                        chkTPDO5_HW4.Enabled = True
                        chkTPDO6_HW4.Enabled = True
                        chkTPDO7_HW4.Enabled = True
                        chkTPDO8_HW4.Enabled = True
                        chkTPDO9_HW4.Enabled = True
                        chkTPDO10_HW4.Enabled = True
                        chkTPDO11_HW4.Enabled = False
                        chkTPDO12_HW4.Enabled = False
                        chkTPDO13_HW4.Enabled = False
                        chkTPDO14_HW4.Enabled = False
                        chkTPDO15_HW4.Enabled = False
                        chkTPDO16_HW4.Enabled = False

                    ' Index 10: eleven rows are usable and five disabled.
                    Case 10 'TPDO QTY = 11 ---> Enable COB-ID HWs of TPDO1 and TPDO2 and TPDO3 and TPDO4 and TPDO5 and TPDO6 and TPDO7 and TPDO8 and TPDO9 and TPDO10 and TPDO11

                        txtTPDO1_COBID4.Enabled = True
                        txtTPDO2_COBID4.Enabled = True
                        txtTPDO3_COBID4.Enabled = True
                        txtTPDO4_COBID4.Enabled = True
                        txtTPDO5_COBID4.Enabled = True
                        txtTPDO6_COBID4.Enabled = True
                        txtTPDO7_COBID4.Enabled = True
                        txtTPDO8_COBID4.Enabled = True
                        txtTPDO9_COBID4.Enabled = True
                        txtTPDO10_COBID4.Enabled = True
                        txtTPDO11_COBID4.Enabled = True
                        txtTPDO12_COBID4.Enabled = False
                        txtTPDO13_COBID4.Enabled = False
                        txtTPDO14_COBID4.Enabled = False
                        txtTPDO15_COBID4.Enabled = False
                        txtTPDO16_COBID4.Enabled = False

                        chkTPDO1_HW4.Enabled = True
                        chkTPDO2_HW4.Enabled = True
                        chkTPDO3_HW4.Enabled = True
                        chkTPDO4_HW4.Enabled = True
                        chkTPDO5_HW4.Enabled = True
                        chkTPDO6_HW4.Enabled = True
                        chkTPDO7_HW4.Enabled = True
                        chkTPDO8_HW4.Enabled = True
                        chkTPDO9_HW4.Enabled = True
                        chkTPDO10_HW4.Enabled = True
                        chkTPDO11_HW4.Enabled = True
                        chkTPDO12_HW4.Enabled = False
                        chkTPDO13_HW4.Enabled = False
                        chkTPDO14_HW4.Enabled = False
                        chkTPDO15_HW4.Enabled = False
                        chkTPDO16_HW4.Enabled = False

                    ' Index 11: twelve rows are usable and four disabled, with 24 controls on.
                    Case 11 'TPDO QTY = 12 ---> Enable COB-ID HWs of TPDO1 and TPDO2 and TPDO3 and TPDO4 and TPDO5 and TPDO6 and TPDO7 and TPDO8 and TPDO9 and TPDO10 and TPDO11 and TPDO12

                        txtTPDO1_COBID4.Enabled = True
                        txtTPDO2_COBID4.Enabled = True
                        txtTPDO3_COBID4.Enabled = True
                        txtTPDO4_COBID4.Enabled = True
                        txtTPDO5_COBID4.Enabled = True
                        txtTPDO6_COBID4.Enabled = True
                        txtTPDO7_COBID4.Enabled = True
                        txtTPDO8_COBID4.Enabled = True
                        txtTPDO9_COBID4.Enabled = True
                        txtTPDO10_COBID4.Enabled = True
                        txtTPDO11_COBID4.Enabled = True
                        txtTPDO12_COBID4.Enabled = True
                        txtTPDO13_COBID4.Enabled = False
                        txtTPDO14_COBID4.Enabled = False
                        txtTPDO15_COBID4.Enabled = False
                        txtTPDO16_COBID4.Enabled = False

                        chkTPDO1_HW4.Enabled = True
                        chkTPDO2_HW4.Enabled = True
                        chkTPDO3_HW4.Enabled = True
                        chkTPDO4_HW4.Enabled = True
                        chkTPDO5_HW4.Enabled = True
                        chkTPDO6_HW4.Enabled = True
                        chkTPDO7_HW4.Enabled = True
                        chkTPDO8_HW4.Enabled = True
                        chkTPDO9_HW4.Enabled = True
                        chkTPDO10_HW4.Enabled = True
                        chkTPDO11_HW4.Enabled = True
                        chkTPDO12_HW4.Enabled = True
                        chkTPDO13_HW4.Enabled = False
                        chkTPDO14_HW4.Enabled = False
                        chkTPDO15_HW4.Enabled = False
                        chkTPDO16_HW4.Enabled = False

                    ' Index 12: thirteen rows are usable and three disabled.
                    Case 12 'TPDO QTY = 13 ---> Enable COB-ID HWs of TPDO1 and TPDO2 and TPDO3 and TPDO4 and TPDO5 and TPDO6 and TPDO7 and TPDO8 and TPDO9 and TPDO10 and TPDO11 and TPDO12 and TPDO13

                        txtTPDO1_COBID4.Enabled = True
                        txtTPDO2_COBID4.Enabled = True
                        txtTPDO3_COBID4.Enabled = True
                        txtTPDO4_COBID4.Enabled = True
                        txtTPDO5_COBID4.Enabled = True
                        txtTPDO6_COBID4.Enabled = True
                        txtTPDO7_COBID4.Enabled = True
                        txtTPDO8_COBID4.Enabled = True
                        txtTPDO9_COBID4.Enabled = True
                        txtTPDO10_COBID4.Enabled = True
                        txtTPDO11_COBID4.Enabled = True
                        txtTPDO12_COBID4.Enabled = True
                        txtTPDO13_COBID4.Enabled = True
                        txtTPDO14_COBID4.Enabled = False
                        txtTPDO15_COBID4.Enabled = False
                        txtTPDO16_COBID4.Enabled = False

                        chkTPDO1_HW4.Enabled = True
                        chkTPDO2_HW4.Enabled = True
                        chkTPDO3_HW4.Enabled = True
                        chkTPDO4_HW4.Enabled = True
                        chkTPDO5_HW4.Enabled = True
                        chkTPDO6_HW4.Enabled = True
                        chkTPDO7_HW4.Enabled = True
                        chkTPDO8_HW4.Enabled = True
                        chkTPDO9_HW4.Enabled = True
                        chkTPDO10_HW4.Enabled = True
                        chkTPDO11_HW4.Enabled = True
                        chkTPDO12_HW4.Enabled = True
                        chkTPDO13_HW4.Enabled = True
                        chkTPDO14_HW4.Enabled = False
                        chkTPDO15_HW4.Enabled = False
                        chkTPDO16_HW4.Enabled = False

                    ' Index 13: fourteen rows are usable, and the TPDO15 and TPDO16 pairs are
                    ' disabled.
                    Case 13 'TPDO QTY = 14 ---> Enable COB-ID HWs of TPDO1 and TPDO2 and TPDO3 and TPDO4 and TPDO5 and TPDO6 and TPDO7 and TPDO8 and TPDO9 and TPDO10 and TPDO11 and TPDO12 and TPDO13 and TPDO14

                        txtTPDO1_COBID4.Enabled = True
                        txtTPDO2_COBID4.Enabled = True
                        txtTPDO3_COBID4.Enabled = True
                        txtTPDO4_COBID4.Enabled = True
                        txtTPDO5_COBID4.Enabled = True
                        txtTPDO6_COBID4.Enabled = True
                        txtTPDO7_COBID4.Enabled = True
                        txtTPDO8_COBID4.Enabled = True
                        txtTPDO9_COBID4.Enabled = True
                        txtTPDO10_COBID4.Enabled = True
                        txtTPDO11_COBID4.Enabled = True
                        txtTPDO12_COBID4.Enabled = True
                        txtTPDO13_COBID4.Enabled = True
                        txtTPDO14_COBID4.Enabled = True
                        txtTPDO15_COBID4.Enabled = False
                        txtTPDO16_COBID4.Enabled = False

                        chkTPDO1_HW4.Enabled = True
                        chkTPDO2_HW4.Enabled = True
                        chkTPDO3_HW4.Enabled = True
                        chkTPDO4_HW4.Enabled = True
                        chkTPDO5_HW4.Enabled = True
                        chkTPDO6_HW4.Enabled = True
                        chkTPDO7_HW4.Enabled = True
                        chkTPDO8_HW4.Enabled = True
                        chkTPDO9_HW4.Enabled = True
                        chkTPDO10_HW4.Enabled = True
                        chkTPDO11_HW4.Enabled = True
                        chkTPDO12_HW4.Enabled = True
                        chkTPDO13_HW4.Enabled = True
                        chkTPDO14_HW4.Enabled = True
                        chkTPDO15_HW4.Enabled = False
                        chkTPDO16_HW4.Enabled = False

                    ' Index 14: fifteen rows are usable, and only TPDO16's pair is disabled.
                    Case 14 'TPDO QTY = 15 ---> Enable COB-ID HWs of TPDO1 and TPDO2 and TPDO3 and TPDO4 and TPDO5 and TPDO6 and TPDO7 and TPDO8 and TPDO9 and TPDO10 and TPDO11 and TPDO12 and TPDO13 and TPDO14 and TPDO15

                        txtTPDO1_COBID4.Enabled = True
                        txtTPDO2_COBID4.Enabled = True
                        txtTPDO3_COBID4.Enabled = True
                        txtTPDO4_COBID4.Enabled = True
                        txtTPDO5_COBID4.Enabled = True
                        txtTPDO6_COBID4.Enabled = True
                        txtTPDO7_COBID4.Enabled = True
                        txtTPDO8_COBID4.Enabled = True
                        txtTPDO9_COBID4.Enabled = True
                        txtTPDO10_COBID4.Enabled = True
                        txtTPDO11_COBID4.Enabled = True
                        txtTPDO12_COBID4.Enabled = True
                        txtTPDO13_COBID4.Enabled = True
                        txtTPDO14_COBID4.Enabled = True
                        txtTPDO15_COBID4.Enabled = True
                        txtTPDO16_COBID4.Enabled = False

                        chkTPDO1_HW4.Enabled = True
                        chkTPDO2_HW4.Enabled = True
                        chkTPDO3_HW4.Enabled = True
                        chkTPDO4_HW4.Enabled = True
                        chkTPDO5_HW4.Enabled = True
                        chkTPDO6_HW4.Enabled = True
                        chkTPDO7_HW4.Enabled = True
                        chkTPDO8_HW4.Enabled = True
                        chkTPDO9_HW4.Enabled = True
                        chkTPDO10_HW4.Enabled = True
                        chkTPDO11_HW4.Enabled = True
                        chkTPDO12_HW4.Enabled = True
                        chkTPDO13_HW4.Enabled = True
                        chkTPDO14_HW4.Enabled = True
                        chkTPDO15_HW4.Enabled = True
                        chkTPDO16_HW4.Enabled = False

                    ' Index 15: all sixteen rows of column 4 are usable, and after this branch no
                    ' control in the column is disabled.
                    Case 15 'TPDO QTY = 16 ---> Enable COB-ID HWs of TPDO1 and TPDO2 and TPDO3 and TPDO4 and TPDO5 and TPDO6 and TPDO7 and TPDO8 and TPDO9 and TPDO10 and TPDO11 and TPDO12 and TPDO13 and TPDO14 and TPDO15 and TPDO16

                        txtTPDO1_COBID4.Enabled = True
                        txtTPDO2_COBID4.Enabled = True
                        txtTPDO3_COBID4.Enabled = True
                        txtTPDO4_COBID4.Enabled = True
                        txtTPDO5_COBID4.Enabled = True
                        txtTPDO6_COBID4.Enabled = True
                        txtTPDO7_COBID4.Enabled = True
                        txtTPDO8_COBID4.Enabled = True
                        txtTPDO9_COBID4.Enabled = True
                        txtTPDO10_COBID4.Enabled = True
                        txtTPDO11_COBID4.Enabled = True
                        txtTPDO12_COBID4.Enabled = True
                        txtTPDO13_COBID4.Enabled = True
                        txtTPDO14_COBID4.Enabled = True
                        txtTPDO15_COBID4.Enabled = True
                        txtTPDO16_COBID4.Enabled = True

                        chkTPDO1_HW4.Enabled = True
                        chkTPDO2_HW4.Enabled = True
                        chkTPDO3_HW4.Enabled = True
                        chkTPDO4_HW4.Enabled = True
                        chkTPDO5_HW4.Enabled = True
                        chkTPDO6_HW4.Enabled = True
                        chkTPDO7_HW4.Enabled = True
                        chkTPDO8_HW4.Enabled = True
                        chkTPDO9_HW4.Enabled = True
                        chkTPDO10_HW4.Enabled = True
                        chkTPDO11_HW4.Enabled = True
                        chkTPDO12_HW4.Enabled = True
                        chkTPDO13_HW4.Enabled = True
                        chkTPDO14_HW4.Enabled = True
                        chkTPDO15_HW4.Enabled = True
                        ' This is the last assignment of the last branch. Once the inner and outer
                        ' Select end, the handler returns with only the selected column's Enabled
                        ' flags changed.
                        chkTPDO16_HW4.Enabled = True

                End Select

        End Select

    End Sub

End Class
