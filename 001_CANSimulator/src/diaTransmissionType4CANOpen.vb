''' <summary>
''' Edits one transmission-type byte using a sync checkbox, three radio buttons (cyclic, acyclic,
''' RTR-only) and a sync count. The constructor decodes the starting value into control states, and
''' OK encodes the controls back into `TransmissionValue`, which the caller reads after a
''' DialogResult of OK. The CheckedChanged handlers keep the sync count editable only when sync and
''' cyclic are both selected on an RPDO. In every other case they disable it, and in most of them
''' they reset it to 1. When RTR is not allowed, the RTR option is disabled, and for a non-RPDO
''' acyclic is disabled as well.
''' </summary>
Public Class diaTransmissionType4CANOpen
    Dim isRPDO As Boolean
    Friend TransmissionValue As Byte
    Dim AllowRTR As Boolean

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
        ' With sync: cyclic gives the sync count, RTR-only gives 252 and acyclic gives 0. Without
        ' sync: cyclic gives 255, RTR-only 253 and acyclic 254.
        If chkSync.Checked Then
            If rdoCyclic.Checked Then
                TransmissionValue = numSyncNum.Value
            ElseIf rdoRTROnly.Checked Then
                TransmissionValue = 252
            Else
                TransmissionValue = 0
            End If
        Else
            If rdoCyclic.Checked Then
                TransmissionValue = 255
            ElseIf rdoRTROnly.Checked Then
                TransmissionValue = 253
            Else
                TransmissionValue = 254
            End If
        End If
        Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Close()
    End Sub


    Public Sub New(ByVal IsRPDO_local As Boolean, ByVal InitTransmissionValue As Byte, ByVal AllowRTRLocal As Boolean)

        ' この呼び出しは、デザイナーで必要です。
        InitializeComponent()
        ' These fields must be set before the radio assignments below, because those assignments
        ' raise CheckedChanged handlers that read `isRPDO`.
        isRPDO = IsRPDO_local
        AllowRTR = AllowRTRLocal
        ' InitializeComponent() 呼び出しの後で初期化を追加します。
        TransmissionValue = InitTransmissionValue
        'デフォールトはCyclic
        If AllowRTR Then
            rdoRTROnly.Enabled = True
        Else
            rdoRTROnly.Enabled = False
            If Not isRPDO Then
                rdoAcyclic.Checked = False
                rdoAcyclic.Enabled = False
                rdoCyclic.Checked = True
            End If
        End If

        ' This decoding mirrors the encoding in `OK_Button_Click`.
        If InitTransmissionValue = 255 Then
            chkSync.Checked = False 'もちろん
            numSyncNum.Enabled = False
            numSyncNum.Value = 1
            rdoCyclic.Checked = True
        ElseIf InitTransmissionValue = 254 Then
            chkSync.Checked = False 'もちろん
            numSyncNum.Enabled = False
            numSyncNum.Value = 1
            rdoCyclic.Checked = False
            rdoAcyclic.Checked = True
            rdoRTROnly.Checked = False
        ElseIf InitTransmissionValue = 253 Then
            chkSync.Checked = False 'もちろん
            numSyncNum.Enabled = False
            numSyncNum.Value = 1
            rdoRTROnly.Checked = True
        ElseIf InitTransmissionValue = 252 Then
            chkSync.Checked = True
            numSyncNum.Enabled = False
            numSyncNum.Value = 1
            rdoRTROnly.Checked = True
        ElseIf InitTransmissionValue = 0 Then
            chkSync.Checked = True
            numSyncNum.Enabled = False
            numSyncNum.Value = 1
            rdoAcyclic.Checked = True
        Else
            ' Any other value, such as 10, means sync plus cyclic with that value as the count.
            ' The count can be edited only for an RPDO.
            chkSync.Checked = True 'もちろん
            If isRPDO Then
                numSyncNum.Enabled = True
            Else
                numSyncNum.Enabled = False
            End If

            rdoCyclic.Checked = True
            ' The value is assigned after `rdoCyclic` is checked. That check runs
            ' `rdoCyclic_CheckedChanged`, which resets the count to 1 for a non-RPDO, and an
            ' earlier assignment would be overwritten.
            numSyncNum.Value = InitTransmissionValue
        End If


    End Sub

    ''' <summary>
    ''' Keeps the count control consistent with the sync state. Enabling it first and then checking
    ''' `isRPDO` leaves it enabled only for an RPDO.
    ''' </summary>
    Private Sub chkSync_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSync.CheckedChanged

        If chkSync.Checked Then
            If rdoCyclic.Checked Then
                numSyncNum.Enabled = True
                If isRPDO Then
                    numSyncNum.Enabled = True
                Else
                    numSyncNum.Enabled = False
                    numSyncNum.Value = 1
                End If

            Else
                numSyncNum.Enabled = False
            End If
        Else
            numSyncNum.Enabled = False
            ' Cyclic without sync does not use a count, so it goes back to 1.
            If rdoCyclic.Checked Then
                numSyncNum.Value = 1
            End If
        End If
    End Sub

    ''' <summary>
    ''' Acyclic does not use a sync count, so the count is pinned at 1.
    ''' </summary>
    Private Sub rdoAcyclic_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoAcyclic.CheckedChanged
        If rdoAcyclic.Checked Then
            numSyncNum.Enabled = False
            numSyncNum.Value = 1
        End If
    End Sub

    ''' <summary>
    ''' RTR-only also does not use a count, so it is pinned at 1.
    ''' </summary>
    Private Sub rdoRTROnly_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoRTROnly.CheckedChanged
        If rdoRTROnly.Checked Then
            numSyncNum.Enabled = False
            numSyncNum.Value = 1
        End If
    End Sub

    Private Sub rdoCyclic_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoCyclic.CheckedChanged
        ' Only cyclic with sync uses the count. A non-RPDO keeps it fixed at 1.
        If rdoCyclic.Checked And chkSync.Checked Then
            If isRPDO Then
                numSyncNum.Enabled = True
            Else
                numSyncNum.Enabled = False
                numSyncNum.Value = 1
            End If
        End If
    End Sub

End Class
