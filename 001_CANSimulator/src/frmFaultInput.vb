Public Class frmFaultInput
    Private myParant As frmPCUtility
    ''' <summary>
    ''' Indexed (device, input): devices 0 to 3, fault inputs 0 to 31, discrete inputs 0 to 9 (Dim
    ''' gives upper bounds).
    ''' </summary>
    Private FaultIN(3, 31) As CheckBox
    Private DiscreteIN(3, 9) As CheckBox
    ''' <summary>
    ''' Input number comes before device number. An index outside the array bounds throws
    ''' IndexOutOfRangeException.
    ''' </summary>
    Public Sub setDigitalValue(ByVal DigitalNo As Integer, ByVal DeviceNo As Integer, ByVal DValue As Boolean)
        Me.DiscreteIN(DeviceNo, DigitalNo).Checked = DValue
    End Sub
    Public Sub setFaultValue(ByVal FaultNo As Integer, ByVal DeviceNo As Integer, ByVal DValue As Boolean)
        Me.FaultIN(DeviceNo, FaultNo).Checked = DValue
    End Sub
    Public Sub New(ByVal par As frmPCUtility)
        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        myParant = par
    End Sub


    Private Sub frmFaultInput_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'set the visible of the TabPage
        Select Case myParant.ConFigDevice.DeviceQty
            ' A DeviceQty outside 1 to 4 leaves every tab as the designer set it.
            Case 1
                Me.tabDevice1.Visible = 1
                Me.tabDevice2.Visible = 0
                Me.tabDevice3.Visible = 0
                Me.tabDevice4.Visible = 0
            Case 2
                Me.tabDevice1.Visible = 1
                Me.tabDevice2.Visible = 1
                Me.tabDevice3.Visible = 0
                Me.tabDevice4.Visible = 0
            Case 3
                Me.tabDevice1.Visible = 1
                Me.tabDevice2.Visible = 1
                Me.tabDevice3.Visible = 1
                Me.tabDevice4.Visible = 0
            Case 4
                Me.tabDevice1.Visible = 1
                Me.tabDevice2.Visible = 1
                Me.tabDevice3.Visible = 1
                Me.tabDevice4.Visible = 1
        End Select

        Call Parameter_load()
    End Sub
    Private Sub Fault_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim buf As CheckBox = CType(sender, CheckBox)
        ' Tag packs device * 100 + input number, so tag 205 gives device 2, input 5.
        Dim tag = CInt(buf.Tag)
        myParant.FaultInput_g(tag \ 100, tag Mod 100) = (buf.Checked)

        'renew other form value
        Dim frmChild As Form
        ' Setting Checked on other copies raises their CheckedChanged only when the value actually
        ' changes, so updates stop after one pass.
        For Each frmChild In myParant.MdiChildren
            If Not frmChild Is Me Then
                If frmChild.GetType Is GetType(frmFaultInput) Then
                    CType(frmChild, frmFaultInput).setFaultValue(tag Mod 100, tag \ 100, buf.Checked)
                End If
            End If
        Next
    End Sub
    Private Sub Din_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim buf As CheckBox = CType(sender, CheckBox)
        Dim tag = CInt(buf.Tag)
        myParant.DigitalInput_g(tag \ 100, tag Mod 100) = (buf.Checked)

        'renew other form value
        Dim frmChild As Form
        For Each frmChild In myParant.MdiChildren
            If Not frmChild Is Me Then
                If frmChild.GetType Is GetType(frmFaultInput) Then
                    CType(frmChild, frmFaultInput).setDigitalValue(tag Mod 100, tag \ 100, buf.Checked)
                End If
            End If
        Next
    End Sub
End Class
