' Saves the device configuration by binary-serializing `myParent.ConFigDevice` to a file. It also
' handles a change in any data-byte combo box of the PGN grid. The sender's `Name` holds a number
' that encodes three indices: PGN, byte group and byte position. From these the handler checks
' that the chosen value fits within the group's DLC, then disables the bytes the value covers and
' clears the rest. `LenOfAnalog` supplies the byte width of analog choices.
' `DataSelectedIndex_old` keeps the last accepted selection, so a rejected choice can be reverted.
Imports System.IO
Imports System.Runtime.Serialization.Formatters.Binary

Partial Public Class diaSettings
    Inherits System.Windows.Forms.Form

    Private Sub myHideForm()
        ' `FileMode.Create` replaces any existing file. The path is relative, so the file lands in
        ' the current working directory.
        Dim fs As New FileStream("Garneza_Cur.dcfg", FileMode.Create, FileAccess.Write)
        Dim bf As New BinaryFormatter
        'データをバイナリ化してファイルに書き込む
        bf.Serialize(fs, myParent.ConFigDevice)
        '閉じる
        fs.Close()

    End Sub
    Private Sub PGNData_SelectedIndexChanged(sender As Object, e As EventArgs)
        Dim AnalogNo As Integer

        Dim WithIndex As Integer, PGNNo, UByte, ByPos As Byte, AnalogNoLen As Integer
        ' Example: name "300" gives PGNNo 1 (300 \ 256); the remainder 44 gives UByte 5 and ByPos
        ' 4.
        AnalogNo = CInt(sender.name)
        PGNNo = AnalogNo \ 256


        UByte = (AnalogNo Mod 256) \ 8
        ByPos = (AnalogNo Mod 256) Mod 8


        WithIndex = sender.SelectedIndex
        If WithIndex = -1 Then
            Exit Sub
        End If

        ' Indices 0 to 10 are one-byte choices. From 11 on, the index minus 11 picks an analog
        ' input whose type sets the width.
        If WithIndex <= 10 Then
            AnalogNoLen = 1
        Else
            WithIndex = WithIndex - 11
            AnalogNoLen = LenOfAnalog(WithIndex)
            ' An unknown analog type gives -1, so the box goes back to its previous selection.
            If AnalogNoLen < 1 Then
                PGNData(ByPos, UByte, PGNNo).SelectedIndex = DataSelectedIndex_old(ByPos, UByte, PGNNo)
                Exit Sub
            End If
        End If
        ' The DLC box's index plus 1 is the byte count. Example: ByPos 6 with a 4-byte value needs
        ' 10 bytes, which is more than 8, so the choice is rejected.
        If ByPos + AnalogNoLen > PGNDLC(UByte, PGNNo).SelectedIndex + 1 Then
            MsgBox("Bytes Qty is over CAN BUS data packet length", MsgBoxStyle.Information)
            PGNData(ByPos, UByte, PGNNo).SelectedIndex = DataSelectedIndex_old(ByPos, UByte, PGNNo)
            Exit Sub
        End If
        PGNData(ByPos, UByte, PGNNo).Enabled = True
        DataSelectedIndex_old(ByPos, UByte, PGNNo) = PGNData(ByPos, UByte, PGNNo).SelectedIndex
        Dim K As Integer
        ' Bytes covered by a multi-byte value are locked and cleared, so nothing else can be
        ' placed in them.
        If AnalogNoLen > 1 Then
            For K = 1 To AnalogNoLen - 1
                PGNData(ByPos + K, UByte, PGNNo).Enabled = False
                PGNData(ByPos + K, UByte, PGNNo).SelectedIndex = -1
                DataSelectedIndex_old(ByPos + K, UByte, PGNNo) = PGNData(ByPos + K, UByte, PGNNo).SelectedIndex
            Next
        End If

        ' Bytes after the value, up to the DLC, are unlocked and cleared. Example: 8 bytes, ByPos
        ' 2, length 2 resets positions 4 to 7.
        If ByPos + AnalogNoLen < PGNDLC(UByte, PGNNo).SelectedIndex + 1 Then
            For K = 0 To PGNDLC(UByte, PGNNo).SelectedIndex + 1 - (ByPos + AnalogNoLen) - 1
                PGNData(ByPos + AnalogNoLen + K, UByte, PGNNo).Enabled = True
                PGNData(ByPos + AnalogNoLen + K, UByte, PGNNo).SelectedIndex = -1
                DataSelectedIndex_old(ByPos + AnalogNoLen + K, UByte, PGNNo) = PGNData(ByPos + AnalogNoLen + K, UByte, PGNNo).SelectedIndex
            Next
        End If
    End Sub

    ''' <summary>
    ''' Maps the analog input's type selection to a byte width: types 0, 1 and 4 take 4 bytes, 2 and
    ''' 5 take 2, and 3 and 6 take 1. No selection or any other index gives -1.
    ''' </summary>
    Private Function LenOfAnalog(AnalogNo) As Integer
        Dim TypeIndex As Integer
        TypeIndex = AnalogInputs_Type_Endian(0, AnalogNo).SelectedIndex
        If TypeIndex = 0 Then
            LenOfAnalog = 4
        ElseIf TypeIndex = 1 Then
            LenOfAnalog = 4
        ElseIf TypeIndex = 2 Then
            LenOfAnalog = 2
        ElseIf TypeIndex = 3 Then
            LenOfAnalog = 1
        ElseIf TypeIndex = 4 Then
            LenOfAnalog = 4
        ElseIf TypeIndex = 5 Then
            LenOfAnalog = 2
        ElseIf TypeIndex = 6 Then
            LenOfAnalog = 1
        Else
            LenOfAnalog = -1
        End If
    End Function

End Class
