Imports Dataweb.NShape.Advanced
Imports Dataweb.NShape
Imports Dataweb.NShape.Commands
Imports System.Runtime.InteropServices
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmPCUtility
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The base form's Dispose sits in Finally so it still runs if disposing a component
        ' throws.
        Try
            ' components stays Nothing when no container-owned components were added. The
            ' disposing check skips this on the finalizer path, where other managed objects must
            ' not be touched.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods bind to these menu items' events through Handles clauses; if a field
    ''' is later given a different item, those handlers follow the new item and stop receiving
    ''' events from the old one.
    ''' </summary>
    Friend WithEvents VirtualSerialPort9ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VirtualSerialPort10ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VirtualSerialPort11ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VirtualSerialPort12ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' A Windows Forms Timer raises Tick on the UI thread through the message loop, so its handler
    ''' can touch controls directly, but a slow handler blocks the form and delays later ticks.
    ''' </summary>
    Friend WithEvents timExternalApp As System.Windows.Forms.Timer
    Friend WithEvents AboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpMeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CommunicationProfileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RPDOCommunicationParameterToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RPDOMappingParameterToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TPDOCommunicationParameterToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TPDOMappingPrameterToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ManufacturerSpecificProfileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UseODFileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveODFileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveODFileAToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

    '****************************************************************************************************************************************************************
    '
    '                                       Variable declaration
    '
    '****************************************************************************************************************************************************************
    Public DeviceComPort$
    ''' <summary>
    ''' These private path fields start as Nothing rather than an empty string, so a
    ''' String.IsNullOrEmpty check covers both the unset and the cleared case.
    ''' </summary>
    Private FileName4DeviceConfig As String
    Private FileName4StateMachine As String
    ''' <summary>
    ''' Being Public, this field can be read and replaced by any code holding the form, not only by
    ''' the form itself.
    ''' </summary>
    Public ConFigDevice As ConFigDeviceStru
    Private OpenSoftwareFirstEnter As Boolean
    '****************************************************************************************************************************************************************
    '
    '                                       Like-Buffer variables
    '
    '****************************************************************************************************************************************************************
    Private times27bit_tick As UInteger
    ''' <summary>
    ''' Until assigned, this holds DateTime.MinValue, so any elapsed time measured from it before a
    ''' start time is stored comes out very large.
    ''' </summary>
    Private timeStart As DateTime
    '****************************************************************************************************************************************************************
    '
    '                                       Program-Related variables
    '
    '****************************************************************************************************************************************************************
    '****************************************************************************************************************************************************************
    '
    '                                       State-machine script
    '
    '****************************************************************************************************************************************************************
    Public EntireStateMachine_Modified As Boolean
    ''' <summary>
    ''' Like OpenSoftwareFirstEnter, this flag starts False when the form is created and changes
    ''' only when code assigns it.
    ''' </summary>
    Private FirstTimeEnterState As Boolean
    ''' <summary>
    ''' As a Const, the value is compiled into every place that uses it, so changing it needs a
    ''' rebuild; it currently holds zero.
    ''' </summary>
    Private Const DISPALYTIME4TEMPORAL_STATE As Integer = 0 'mini second
    Private FrmDebugView As Debug

    ''' <summary>
    ''' Each of these fields has an _old partner of the same type, so the current and the previous
    ''' value can be kept side by side.
    ''' </summary>
    Private CMDFrmExternalApp As InputCMDStru
    Private CMDFrmExternalApp_old As InputCMDStru
    Private DebugToExternalApp As OutputDebugInforStru
    Private DebugToExternalApp_old As OutputDebugInforStru
    '****************************************************************************************************************************************************************
    '
    '                                      CANOpen object dictionary related
    '
    '****************************************************************************************************************************************************************
    Private FileName4OD As String
    ''' <summary>
    ''' In CANopen, transmission types 0 through 240 are the synchronous ones, sent in step with
    ''' SYNC messages; a Boolean records only whether the type is in that range, not which value it
    ''' is.
    ''' </summary>
    Friend TPDO_Sync As Boolean 'TPDO Transmission Type: 0,...240
    ''' <summary>
    ''' The CANopen SYNC COB-ID entry is 32 bits, with the identifier in the low bits and flag bits
    ''' above, so UInteger holds the whole entry without sign trouble.
    ''' </summary>
    Friend CANOpen_SyncID As UInteger
    ''' <summary>
    ''' These numbers are the CANopen NMT state codes (0 boot-up, 4 stopped, 5 operational, 127
    ''' pre-operational). Renumbering them would break agreement with the state values other CANopen
    ''' nodes use.
    ''' </summary>
    Private Const RESET_CANOPEN As Integer = 0
    ''' <summary>
    ''' A node enters pre-operational by itself after boot-up; in this state SDO, SYNC and NMT
    ''' traffic is allowed but PDOs are not.
    ''' </summary>
    Private Const PRE_OPERATION_CANOPEN As Integer = 127
    ''' <summary>
    ''' PDOs are exchanged only in operational.
    ''' </summary>
    Private Const OPERATION_CANOPEN As Integer = 5
    ''' <summary>
    ''' In stopped, a node still answers NMT commands and keeps error control such as heartbeat, but
    ''' sends no PDOs or SDOs.
    ''' </summary>
    Private Const STOP_CANOPEN As Integer = 4

End Class
