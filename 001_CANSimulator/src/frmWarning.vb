Public Class frmWarning
    Private myParant As frmPCUtility
    ''' <summary>
    ''' Indexed (device, input): devices 0 to 3, warning inputs 0 to 31.
    ''' </summary>
    Private WarningIN(3, 31) As CheckBox
    ''' <summary>
    ''' Input number comes before device number.
    ''' </summary>
    Public Sub setWarninValue(ByVal WarningNo As Integer, ByVal DeviceNo As Integer, ByVal DValue As Boolean)
        Me.WarningIN(DeviceNo, WarningNo).Checked = DValue
    End Sub
    Public Sub New(ByVal par As frmPCUtility)
        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        myParant = par
    End Sub

    Private Sub frmWarning_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call Parameter_load()
    End Sub
    ''' <summary>
    ''' Builds one check box per configured warning input of each device, four to a row, named from
    ''' the settings and checked from the parent's flags.
    ''' </summary>
    Private Sub Parameter_load()
        Dim grpWarning() As GroupBox = {grpDevice1Warning, grpDevice2Warning, grpDevice3Warning, grpDevice4Warning}
        For Device As Integer = 0 To myParant.ConFigDevice.DeviceQty - 1
            For i As Integer = 0 To myParant.ConFigDevice.WarningQty - 1
                WarningIN(Device, i) = New CheckBox
                WarningIN(Device, i).Text = myParant.ConFigDevice.WarningName(i)
                WarningIN(Device, i).Tag = Device * 100 + i
                WarningIN(Device, i).Size = New Size(135, 24)
                WarningIN(Device, i).Location = New Point(6 + (i Mod 4) * 140, 16 + (i \ 4) * 25)
                WarningIN(Device, i).Checked = myParant.WarningInput_g(Device, i)
                AddHandler WarningIN(Device, i).CheckedChanged, AddressOf Warning_CheckedChanged
                grpWarning(Device).Controls.Add(WarningIN(Device, i))
            Next
        Next
    End Sub
    Private Sub Warning_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim buf As CheckBox = CType(sender, CheckBox)
        ' Tag packs device * 100 + input number.
        Dim tag = CInt(buf.Tag)
        myParant.WarningInput_g(tag \ 100, tag Mod 100) = (buf.Checked)

        'renew other form value
        Dim frmChild As Form
        For Each frmChild In myParant.MdiChildren
            If Not frmChild Is Me Then
                If frmChild.GetType Is GetType(frmWarning) Then
                    CType(frmChild, frmWarning).setWarninValue(tag Mod 100, tag \ 100, buf.Checked)
                End If
            End If
        Next
    End Sub
End Class
