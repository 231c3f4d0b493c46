' Stores received and transmitted CAN frames in the device's ordered trace list for the
' no-protocol mode. A received frame is first matched against the device's configured Rx CAN IDs.
' It is then looked up through the RxCANID_order index, so that put_RxCANFrame_g_fromRxCANID can
' store its content. Finally it is passed to InsertToOrderArray4Noprotocol_Common. A transmitted
' frame skips the matching and goes straight to the common routine with a flag bit set. Both paths
' hold TxRxDisplaySyncLock only around the common insert, so list updates from the two directions
' are serialised.
Option Explicit On
Imports System.Runtime.Serialization.Formatters.Binary
Imports Microsoft.VisualBasic.FileIO
Imports Microsoft.VisualBasic
Imports System.Runtime.InteropServices
Imports System.Runtime.CompilerServices
Imports VB = Microsoft.VisualBasic
Imports System.Security.Permissions
Imports System.IO.Ports
Imports CANCtrl

Partial Public Class frmPCUtility
    Inherits System.Windows.Forms.Form

#Region "INSERT TO ORDER LIST AND"
 
    ''' <summary>
    ''' Returns -1 when the frame matches no configured Rx ID; otherwise it returns whatever the
    ''' common insert returns.
    ''' </summary>
    Private Function InsertToOrderArray4Noprotocol_received(ByVal DeviceNo As Integer,
                                               ByVal Qty As Integer,
                                               ByVal CANID As UInt32,
                                               ByVal DLC As Byte,
                                               ByVal DataArray() As Byte,
                                               ByVal RTR As Boolean,
                                               ByVal timestamp As UInt32) As Integer
        'position show original CAN id in list TX,RX settings , [0 .. RxCANQty)
        Dim b_IsFounded As Boolean = False
        Dim idx_In_RxCANID As Integer
        ' Bit 30 acts as the format flag: in 11-bit mode only frames with it clear can match,
        ' otherwise only frames with it set. The low 29 bits are then compared, e.g. &H40000123
        ' matches a configured &H123 only when Use11BitsCANID is False.
        For idx_In_RxCANID = 0 To (ConFigDevice.RxCANIDQty(DeviceNo) - 1)
            If (ConFigDevice.Use11BitsCANID) Then 'remove seperated bit 31 if using 11 bit
                If ((CANID And &H40000000UL) = 0) Then
                    If ((CANID And &H1FFFFFFF) = ConFigDevice.RxCANID(DeviceNo, idx_In_RxCANID)) Then 'ko can quantan bit 31
                        b_IsFounded = True
                        Exit For
                    End If
                End If
            Else
                If ((CANID And &H40000000UL) = &H40000000UL) Then
                    If ((CANID And &H1FFFFFFF) = ConFigDevice.RxCANID(DeviceNo, idx_In_RxCANID)) Then 'ko can quantan bit 31
                        b_IsFounded = True
                        Exit For
                    End If
                End If
            End If
        Next
        If Not b_IsFounded Then Return -1

        'need split : reach the area of target CANID follow ascending order 
        'sose don't send hi bit 31 for transmit 
        'ma la CAN ID tren thiet bi da down nen bit 31 se giong nhu thiet bi tuong ung co the hoat dong bit 31 la 0 hoac 1
        ' Example BAng 11 bit CAN ID
        '23=010111
        '16=010000
        '31=011111
        '26=011010 
        'RxCANID list after ascending sorted
        Dim _idxStart, _idxEnd As Integer
        Dim _idxCenter As Integer
        _idxStart = 0
        ' RxCANID_order holds indexes into the device's RxCANID table; when the masked ID is
        ' greater than the centre entry, the range moves toward lower indexes.
        _idxEnd = RxCANID_order(DeviceNo).GetLength(0) - 1
        Do
            _idxCenter = (_idxStart + _idxEnd) \ 2
            If ConFigDevice.RxCANID(DeviceNo, RxCANID_order(DeviceNo)(_idxCenter)) = (CANID And &H1FFFFFFFUL) Then
                put_RxCANFrame_g_fromRxCANID(DeviceNo, RxCANID_order(DeviceNo)(_idxCenter), CANID And &H1FFFFFFFUL, DLC, DataArray, RTR)
                Exit Do
            ElseIf (CANID And &H1FFFFFFFUL) > ConFigDevice.RxCANID(DeviceNo, RxCANID_order(DeviceNo)(_idxCenter)) Then
                _idxEnd = _idxCenter
            Else
                _idxStart = _idxCenter
            End If
            If _idxStart = _idxEnd Then Exit Do
            ' Integer division never makes _idxCenter equal _idxEnd while two entries remain, so
            ' the upper one is compared here instead.
            If (_idxStart + 1 = _idxEnd) AndAlso ConFigDevice.RxCANID(DeviceNo, RxCANID_order(DeviceNo)(_idxStart + 1)) = (CANID And &H1FFFFFFFUL) Then
                put_RxCANFrame_g_fromRxCANID(DeviceNo, RxCANID_order(DeviceNo)(_idxStart + 1), CANID And &H1FFFFFFFUL, DLC, DataArray, RTR)
                Exit Do
            End If
        Loop

        Dim _IdxInsert As Integer
        SyncLock TxRxDisplaySyncLock
            ' idx_In_RxCANID comes from the linear scan above, not from the ordered search, and
            ' True marks a received frame.
            _IdxInsert = InsertToOrderArray4Noprotocol_Common(True, idx_In_RxCANID, DeviceNo, Qty, CANID, DLC, DataArray, RTR, timestamp)
        End SyncLock
        Return _IdxInsert

    End Function
    Private Function InsertToOrderArray4Noprotocol_Transmit(ByVal DeviceNo As Integer,
                                               ByVal Qty As Integer,
                                               ByVal CANID As UInt32,
                                               ByVal DLC As Byte,
                                               ByVal DataArray() As Byte,
                                               ByVal RTR As Boolean,
                                               ByVal timestamp As UInt32) As Integer
        ' Bit 29 is set on every transmitted ID; it lies outside the &H1FFFFFFF mask applied to
        ' received IDs.
        CANID = CANID Or &H20000000UL
        Dim _IdxInsert As Integer
        SyncLock TxRxDisplaySyncLock
            ' False marks a transmitted frame, and no Rx ID position applies, so 0 is passed.
            _IdxInsert = InsertToOrderArray4Noprotocol_Common(False, 0, DeviceNo, Qty, CANID, DLC, DataArray, RTR, timestamp)
        End SyncLock
        Return _IdxInsert
    End Function
#End Region 'END INSERT TO ORDER LIST AND  SHOW


End Class
