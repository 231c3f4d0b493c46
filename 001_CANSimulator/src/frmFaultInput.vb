''' <summary>
''' A form for viewing and editing each device's fault and discrete input flags, which are stored in
''' arrays on the parent form. On load, it shows the device tabs and builds one check box per flag,
''' seeded from the parent's arrays. When a box is ticked, its handler writes the new value back to
''' the parent and repeats it on every other open instance of this form among the parent's MDI
''' children, so all copies stay in step. Each box's Tag holds its device and index so the handlers
''' can find the matching array slot.
''' </summary>
Public Class frmFaultInput
    Private myParant As frmPCUtility
    ''' <summary>
    ''' Room for 4 devices with 32 fault boxes each. The first index is the device and the second is
    ''' the fault number.
    ''' </summary>
    Private FaultIN(3, 31) As CheckBox
    ''' <summary>
    ''' Room for 4 devices with 10 discrete boxes each, indexed the same way as FaultIN.
    ''' </summary>
    Private DiscreteIN(3, 9) As CheckBox
    ''' <summary>
    ''' The input number comes before the device here, which is the reverse of the array's index
    ''' order. Setting Checked to a new value raises this form's own CheckedChanged, so the change
    ''' also reaches the parent.
    ''' </summary>
    Public Sub setDigitalValue(ByVal DigitalNo As Integer, ByVal DeviceNo As Integer, ByVal DValue As Boolean)
        Me.DiscreteIN(DeviceNo, DigitalNo).Checked = DValue
    End Sub
    Public Sub setFaultValue(ByVal FaultNo As Integer, ByVal DeviceNo As Integer, ByVal DValue As Boolean)
        Me.FaultIN(DeviceNo, FaultNo).Checked = DValue
    End Sub
    ''' <summary>
    ''' The parent supplies the device configuration and the shared flag arrays that every other
    ''' method reads or writes.
    ''' </summary>
    Public Sub New(ByVal par As frmPCUtility)
        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        myParant = par
    End Sub


    Private Sub frmFaultInput_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'set the visible of the TabPage
        Select Case myParant.ConFigDevice.DeviceQty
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
    ''' <summary>
    ''' Builds one check box per configured fault and discrete input of each device, four to a row,
    ''' named from the settings and checked from the parent's flags.
    ''' </summary>
    Private Sub Parameter_load()
        Dim grpFault() As GroupBox = {grpDevice1Fault, grpDevice2Fault, grpDevice3Fault, grpDevice4Fault}
        Dim grpDiscrete() As GroupBox = {grpDevice1Discrete, grpDevice2Discrete, grpDevice3Discrete, grpDevice4Discrete}
        For Device As Integer = 0 To myParant.ConFigDevice.DeviceQty - 1
            For i As Integer = 0 To myParant.ConFigDevice.FaultQty - 1
                FaultIN(Device, i) = New CheckBox
                FaultIN(Device, i).Text = myParant.ConFigDevice.FaultName(i)
                ' The Tag packs device and index as device times 100 plus index. For example,
                ' device 2, input 5 gives 205, and the handlers decode it as 205 \ 100 = 2 and 205
                ' Mod 100 = 5.
                FaultIN(Device, i).Tag = Device * 100 + i
                FaultIN(Device, i).Size = New Size(135, 24)
                ' Boxes are laid out four to a row. For example, i = 5 lands in column 1 and row
                ' 1, which places it at (146, 41).
                FaultIN(Device, i).Location = New Point(6 + (i Mod 4) * 140, 16 + (i \ 4) * 25)
                FaultIN(Device, i).Checked = myParant.FaultInput_g(Device, i)
                AddHandler FaultIN(Device, i).CheckedChanged, AddressOf Fault_CheckedChanged
                grpFault(Device).Controls.Add(FaultIN(Device, i))
            Next
            For i As Integer = 0 To myParant.ConFigDevice.DinQty - 1
                DiscreteIN(Device, i) = New CheckBox
                DiscreteIN(Device, i).Text = myParant.ConFigDevice.DinName(i)
                DiscreteIN(Device, i).Tag = Device * 100 + i
                DiscreteIN(Device, i).Size = New Size(135, 24)
                DiscreteIN(Device, i).Location = New Point(6 + (i Mod 4) * 140, 16 + (i \ 4) * 25)
                DiscreteIN(Device, i).Checked = myParant.DigitalInput_g(Device, i)
                AddHandler DiscreteIN(Device, i).CheckedChanged, AddressOf Din_CheckedChanged
                grpDiscrete(Device).Controls.Add(DiscreteIN(Device, i))
            Next
        Next
    End Sub
    Private Sub Fault_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim buf As CheckBox = CType(sender, CheckBox)
        Dim tag = CInt(buf.Tag)
        myParant.FaultInput_g(tag \ 100, tag Mod 100) = (buf.Checked)

        'renew other form value
        Dim frmChild As Form
        ' Only other frmFaultInput instances are updated. The loop settles because setting Checked
        ' to the value it already has raises no CheckedChanged event.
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
        ' Mirrors the fault loop above, but for discrete inputs, using setDigitalValue.
        For Each frmChild In myParant.MdiChildren
            If Not frmChild Is Me Then
                If frmChild.GetType Is GetType(frmFaultInput) Then
                    CType(frmChild, frmFaultInput).setDigitalValue(tag Mod 100, tag \ 100, buf.Checked)
                End If
            End If
        Next
    End Sub
End Class
