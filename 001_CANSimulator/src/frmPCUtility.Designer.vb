Partial Class frmPCUtility
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPCUtility))
        Dim RoleBasedSecurityManager1 As Dataweb.NShape.RoleBasedSecurityManager = New Dataweb.NShape.RoleBasedSecurityManager()
        Me.menuMain = New System.Windows.Forms.MenuStrip()
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpenSettingsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpenStateMachineNoNameMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpenStateMToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UseODFileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveSettingsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveSettingsAsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveStateMToolStripMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveStateMAsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveODFileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveODFileAToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveAllToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InitialStateLockToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SimulaorSettingsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExternalInputsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FaultInputsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.WarningInputsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AnalogInputsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ObjectDictionaryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CommunicationProfileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RPDOCommunicationParameterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RPDOMappingParameterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TPDOCommunicationParameterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TPDOMappingPrameterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ManufacturerSpecificProfileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MonitorRegsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.WindowsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DebugToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CascadeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HorizontlTitleToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VerticalTitleToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuItemComOnline = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EnableDisableVirtualSerialPortToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VirtualSerialPort1ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VirtualSerialPort2ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VirtualSerialPort3ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VirtualSerialPort4ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VirtualSerialPort5ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VirtualSerialPort6ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VirtualSerialPort7ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VirtualSerialPort8ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VirtualSerialPort9ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VirtualSerialPort10ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VirtualSerialPort11ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VirtualSerialPort12ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpMeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ListView1 = New System.Windows.Forms.ListView()
        Me.statusMain = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusCOM_name = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusToolEnable = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusProtocol = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusCANBaudRate = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusCANTerminator = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusHardWareVersion = New System.Windows.Forms.ToolStripStatusLabel()
        Me.timControl = New System.Windows.Forms.Timer(Me.components)
        Me.ProjectNShape = New Dataweb.NShape.Project(Me.components)
        Me.CachedRepository1 = New Dataweb.NShape.Advanced.CachedRepository()
        Me.XmlStore1 = New Dataweb.NShape.XmlStore()
        Me.DiagramSetController1 = New Dataweb.NShape.Controllers.DiagramSetController()
        Me.ToolSetController1 = New Dataweb.NShape.Controllers.ToolSetController()
        Me.ToolSetListViewPresenter1 = New Dataweb.NShape.WinFormsUI.ToolSetListViewPresenter(Me.components)
        Me.CanCtrl1 = New CANCtrl.CANCtrl()
        Me.VrSerialPort1 = New VirtualSerialPort.VRSerialPort()
        Me.timExternalApp = New System.Windows.Forms.Timer(Me.components)
        Me.menuMain.SuspendLayout()
        Me.statusMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'menuMain
        '
        Me.menuMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.SimulaorSettingsToolStripMenuItem, Me.ExternalInputsToolStripMenuItem, Me.ObjectDictionaryToolStripMenuItem, Me.MonitorRegsToolStripMenuItem, Me.WindowsToolStripMenuItem, Me.menuItemComOnline, Me.HelpToolStripMenuItem})
        Me.menuMain.Location = New System.Drawing.Point(0, 0)
        Me.menuMain.Name = "menuMain"
        Me.menuMain.Size = New System.Drawing.Size(797, 24)
        Me.menuMain.TabIndex = 1
        Me.menuMain.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewToolStripMenuItem, Me.OpenSettingsToolStripMenuItem, Me.OpenStateMachineNoNameMenuItem, Me.OpenStateMToolStripMenuItem, Me.UseODFileToolStripMenuItem, Me.SaveSettingsToolStripMenuItem, Me.SaveSettingsAsToolStripMenuItem, Me.SaveStateMToolStripMenu, Me.SaveStateMAsToolStripMenuItem, Me.SaveODFileToolStripMenuItem, Me.SaveODFileAToolStripMenuItem, Me.SaveAllToolStripMenuItem, Me.InitialStateLockToolStripMenuItem, Me.ExitToolStripMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(37, 20)
        Me.FileToolStripMenuItem.Text = "File"
        '
        'NewToolStripMenuItem
        '
        Me.NewToolStripMenuItem.Name = "NewToolStripMenuItem"
        Me.NewToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.NewToolStripMenuItem.Size = New System.Drawing.Size(219, 22)
        Me.NewToolStripMenuItem.Text = "New State Machine"
        '
        'OpenSettingsToolStripMenuItem
        '
        Me.OpenSettingsToolStripMenuItem.Name = "OpenSettingsToolStripMenuItem"
        Me.OpenSettingsToolStripMenuItem.Size = New System.Drawing.Size(219, 22)
        Me.OpenSettingsToolStripMenuItem.Text = "Use Settings File ..."
        '
        'OpenStateMachineNoNameMenuItem
        '
        Me.OpenStateMachineNoNameMenuItem.Name = "OpenStateMachineNoNameMenuItem"
        Me.OpenStateMachineNoNameMenuItem.Size = New System.Drawing.Size(219, 22)
        Me.OpenStateMachineNoNameMenuItem.Text = "Open State Machine"
        Me.OpenStateMachineNoNameMenuItem.Visible = False
        '
        'OpenStateMToolStripMenuItem
        '
        Me.OpenStateMToolStripMenuItem.Name = "OpenStateMToolStripMenuItem"
        Me.OpenStateMToolStripMenuItem.Size = New System.Drawing.Size(219, 22)
        Me.OpenStateMToolStripMenuItem.Text = "Open State Machine ..."
        '
        'UseODFileToolStripMenuItem
        '
        Me.UseODFileToolStripMenuItem.Name = "UseODFileToolStripMenuItem"
        Me.UseODFileToolStripMenuItem.Size = New System.Drawing.Size(219, 22)
        Me.UseODFileToolStripMenuItem.Text = "Use OD File..."
        '
        'SaveSettingsToolStripMenuItem
        '
        Me.SaveSettingsToolStripMenuItem.Name = "SaveSettingsToolStripMenuItem"
        Me.SaveSettingsToolStripMenuItem.Size = New System.Drawing.Size(219, 22)
        Me.SaveSettingsToolStripMenuItem.Text = "Save Settings"
        '
        'SaveSettingsAsToolStripMenuItem
        '
        Me.SaveSettingsAsToolStripMenuItem.Name = "SaveSettingsAsToolStripMenuItem"
        Me.SaveSettingsAsToolStripMenuItem.Size = New System.Drawing.Size(219, 22)
        Me.SaveSettingsAsToolStripMenuItem.Text = "Save Settings As ..."
        '
        'SaveStateMToolStripMenu
        '
        Me.SaveStateMToolStripMenu.Name = "SaveStateMToolStripMenu"
        Me.SaveStateMToolStripMenu.Size = New System.Drawing.Size(219, 22)
        Me.SaveStateMToolStripMenu.Text = "Save State Machine"
        '
        'SaveStateMAsToolStripMenuItem
        '
        Me.SaveStateMAsToolStripMenuItem.Name = "SaveStateMAsToolStripMenuItem"
        Me.SaveStateMAsToolStripMenuItem.Size = New System.Drawing.Size(219, 22)
        Me.SaveStateMAsToolStripMenuItem.Text = "Save State Machine As ..."
        '
        'SaveODFileToolStripMenuItem
        '
        Me.SaveODFileToolStripMenuItem.Name = "SaveODFileToolStripMenuItem"
        Me.SaveODFileToolStripMenuItem.Size = New System.Drawing.Size(219, 22)
        Me.SaveODFileToolStripMenuItem.Text = "Save OD File"
        '
        'SaveODFileAToolStripMenuItem
        '
        Me.SaveODFileAToolStripMenuItem.Name = "SaveODFileAToolStripMenuItem"
        Me.SaveODFileAToolStripMenuItem.Size = New System.Drawing.Size(219, 22)
        Me.SaveODFileAToolStripMenuItem.Text = "Save OD File As ..."
        '
        'SaveAllToolStripMenuItem
        '
        Me.SaveAllToolStripMenuItem.Name = "SaveAllToolStripMenuItem"
        Me.SaveAllToolStripMenuItem.Size = New System.Drawing.Size(219, 22)
        Me.SaveAllToolStripMenuItem.Text = "Save All"
        '
        'InitialStateLockToolStripMenuItem
        '
        Me.InitialStateLockToolStripMenuItem.Name = "InitialStateLockToolStripMenuItem"
        Me.InitialStateLockToolStripMenuItem.Size = New System.Drawing.Size(219, 22)
        Me.InitialStateLockToolStripMenuItem.Text = "Initial State Lock"
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(219, 22)
        Me.ExitToolStripMenuItem.Text = "Exit"
        '
        'SimulaorSettingsToolStripMenuItem
        '
        Me.SimulaorSettingsToolStripMenuItem.Name = "SimulaorSettingsToolStripMenuItem"
        Me.SimulaorSettingsToolStripMenuItem.Size = New System.Drawing.Size(115, 20)
        Me.SimulaorSettingsToolStripMenuItem.Text = "Simulator Settings"
        '
        'ExternalInputsToolStripMenuItem
        '
        Me.ExternalInputsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FaultInputsToolStripMenuItem, Me.WarningInputsToolStripMenuItem, Me.AnalogInputsToolStripMenuItem})
        Me.ExternalInputsToolStripMenuItem.Name = "ExternalInputsToolStripMenuItem"
        Me.ExternalInputsToolStripMenuItem.Size = New System.Drawing.Size(96, 20)
        Me.ExternalInputsToolStripMenuItem.Text = "External Inputs"
        '
        'FaultInputsToolStripMenuItem
        '
        Me.FaultInputsToolStripMenuItem.Name = "FaultInputsToolStripMenuItem"
        Me.FaultInputsToolStripMenuItem.Size = New System.Drawing.Size(196, 22)
        Me.FaultInputsToolStripMenuItem.Text = "Fault and Digital Inputs"
        '
        'WarningInputsToolStripMenuItem
        '
        Me.WarningInputsToolStripMenuItem.Name = "WarningInputsToolStripMenuItem"
        Me.WarningInputsToolStripMenuItem.Size = New System.Drawing.Size(196, 22)
        Me.WarningInputsToolStripMenuItem.Text = "Warning Inputs"
        '
        'AnalogInputsToolStripMenuItem
        '
        Me.AnalogInputsToolStripMenuItem.Name = "AnalogInputsToolStripMenuItem"
        Me.AnalogInputsToolStripMenuItem.Size = New System.Drawing.Size(196, 22)
        Me.AnalogInputsToolStripMenuItem.Text = "Analog Inputs"
        '
        'ObjectDictionaryToolStripMenuItem
        '
        Me.ObjectDictionaryToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CommunicationProfileToolStripMenuItem, Me.RPDOCommunicationParameterToolStripMenuItem, Me.RPDOMappingParameterToolStripMenuItem, Me.TPDOCommunicationParameterToolStripMenuItem, Me.TPDOMappingPrameterToolStripMenuItem, Me.ManufacturerSpecificProfileToolStripMenuItem})
        Me.ObjectDictionaryToolStripMenuItem.Name = "ObjectDictionaryToolStripMenuItem"
        Me.ObjectDictionaryToolStripMenuItem.Size = New System.Drawing.Size(111, 20)
        Me.ObjectDictionaryToolStripMenuItem.Text = "Object Dictionary"
        '
        'CommunicationProfileToolStripMenuItem
        '
        Me.CommunicationProfileToolStripMenuItem.Name = "CommunicationProfileToolStripMenuItem"
        Me.CommunicationProfileToolStripMenuItem.Size = New System.Drawing.Size(252, 22)
        Me.CommunicationProfileToolStripMenuItem.Text = "Communication Profile"
        '
        'RPDOCommunicationParameterToolStripMenuItem
        '
        Me.RPDOCommunicationParameterToolStripMenuItem.Name = "RPDOCommunicationParameterToolStripMenuItem"
        Me.RPDOCommunicationParameterToolStripMenuItem.Size = New System.Drawing.Size(252, 22)
        Me.RPDOCommunicationParameterToolStripMenuItem.Text = "RPDO Communication Parameter"
        '
        'RPDOMappingParameterToolStripMenuItem
        '
        Me.RPDOMappingParameterToolStripMenuItem.Name = "RPDOMappingParameterToolStripMenuItem"
        Me.RPDOMappingParameterToolStripMenuItem.Size = New System.Drawing.Size(252, 22)
        Me.RPDOMappingParameterToolStripMenuItem.Text = "RPDO Mapping Parameter"
        '
        'TPDOCommunicationParameterToolStripMenuItem
        '
        Me.TPDOCommunicationParameterToolStripMenuItem.Name = "TPDOCommunicationParameterToolStripMenuItem"
        Me.TPDOCommunicationParameterToolStripMenuItem.Size = New System.Drawing.Size(252, 22)
        Me.TPDOCommunicationParameterToolStripMenuItem.Text = "TPDO Communication Parameter"
        '
        'TPDOMappingPrameterToolStripMenuItem
        '
        Me.TPDOMappingPrameterToolStripMenuItem.Name = "TPDOMappingPrameterToolStripMenuItem"
        Me.TPDOMappingPrameterToolStripMenuItem.Size = New System.Drawing.Size(252, 22)
        Me.TPDOMappingPrameterToolStripMenuItem.Text = "TPDO Mapping Prameter"
        '
        'ManufacturerSpecificProfileToolStripMenuItem
        '
        Me.ManufacturerSpecificProfileToolStripMenuItem.Name = "ManufacturerSpecificProfileToolStripMenuItem"
        Me.ManufacturerSpecificProfileToolStripMenuItem.Size = New System.Drawing.Size(252, 22)
        Me.ManufacturerSpecificProfileToolStripMenuItem.Text = "Manufacturer Specific Profile"
        '
        'MonitorRegsToolStripMenuItem
        '
        Me.MonitorRegsToolStripMenuItem.Name = "MonitorRegsToolStripMenuItem"
        Me.MonitorRegsToolStripMenuItem.Size = New System.Drawing.Size(93, 20)
        Me.MonitorRegsToolStripMenuItem.Text = "Monitor CAN "
        '
        'WindowsToolStripMenuItem
        '
        Me.WindowsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DebugToolStripMenuItem, Me.CascadeToolStripMenuItem, Me.HorizontlTitleToolStripMenuItem, Me.VerticalTitleToolStripMenuItem})
        Me.WindowsToolStripMenuItem.Name = "WindowsToolStripMenuItem"
        Me.WindowsToolStripMenuItem.Size = New System.Drawing.Size(68, 20)
        Me.WindowsToolStripMenuItem.Text = "Windows"
        '
        'DebugToolStripMenuItem
        '
        Me.DebugToolStripMenuItem.Name = "DebugToolStripMenuItem"
        Me.DebugToolStripMenuItem.Size = New System.Drawing.Size(155, 22)
        Me.DebugToolStripMenuItem.Text = "Debug"
        '
        'CascadeToolStripMenuItem
        '
        Me.CascadeToolStripMenuItem.Name = "CascadeToolStripMenuItem"
        Me.CascadeToolStripMenuItem.Size = New System.Drawing.Size(155, 22)
        Me.CascadeToolStripMenuItem.Text = "Cascade"
        '
        'HorizontlTitleToolStripMenuItem
        '
        Me.HorizontlTitleToolStripMenuItem.Name = "HorizontlTitleToolStripMenuItem"
        Me.HorizontlTitleToolStripMenuItem.Size = New System.Drawing.Size(155, 22)
        Me.HorizontlTitleToolStripMenuItem.Text = "Horizontal Title"
        '
        'VerticalTitleToolStripMenuItem
        '
        Me.VerticalTitleToolStripMenuItem.Name = "VerticalTitleToolStripMenuItem"
        Me.VerticalTitleToolStripMenuItem.Size = New System.Drawing.Size(155, 22)
        Me.VerticalTitleToolStripMenuItem.Text = "Vertical Title"
        '
        'menuItemComOnline
        '
        Me.menuItemComOnline.Name = "menuItemComOnline"
        Me.menuItemComOnline.Size = New System.Drawing.Size(64, 20)
        Me.menuItemComOnline.Text = "Connect"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EnableDisableVirtualSerialPortToolStripMenuItem, Me.AboutToolStripMenuItem, Me.HelpMeToolStripMenuItem})
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(44, 20)
        Me.HelpToolStripMenuItem.Text = "Help"
        '
        'EnableDisableVirtualSerialPortToolStripMenuItem
        '
        Me.EnableDisableVirtualSerialPortToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.VirtualSerialPort1ToolStripMenuItem, Me.VirtualSerialPort2ToolStripMenuItem, Me.VirtualSerialPort3ToolStripMenuItem, Me.VirtualSerialPort4ToolStripMenuItem, Me.VirtualSerialPort5ToolStripMenuItem, Me.VirtualSerialPort6ToolStripMenuItem, Me.VirtualSerialPort7ToolStripMenuItem, Me.VirtualSerialPort8ToolStripMenuItem, Me.VirtualSerialPort9ToolStripMenuItem, Me.VirtualSerialPort10ToolStripMenuItem, Me.VirtualSerialPort11ToolStripMenuItem, Me.VirtualSerialPort12ToolStripMenuItem})
        Me.EnableDisableVirtualSerialPortToolStripMenuItem.Name = "EnableDisableVirtualSerialPortToolStripMenuItem"
        Me.EnableDisableVirtualSerialPortToolStripMenuItem.Size = New System.Drawing.Size(245, 22)
        Me.EnableDisableVirtualSerialPortToolStripMenuItem.Text = "Enable/Disable Virtual Serial Port"
        '
        'VirtualSerialPort1ToolStripMenuItem
        '
        Me.VirtualSerialPort1ToolStripMenuItem.Name = "VirtualSerialPort1ToolStripMenuItem"
        Me.VirtualSerialPort1ToolStripMenuItem.Size = New System.Drawing.Size(176, 22)
        Me.VirtualSerialPort1ToolStripMenuItem.Text = "Virtual Serial Port1"
        '
        'VirtualSerialPort2ToolStripMenuItem
        '
        Me.VirtualSerialPort2ToolStripMenuItem.Name = "VirtualSerialPort2ToolStripMenuItem"
        Me.VirtualSerialPort2ToolStripMenuItem.Size = New System.Drawing.Size(176, 22)
        Me.VirtualSerialPort2ToolStripMenuItem.Text = "Virtual Serial Port2"
        '
        'VirtualSerialPort3ToolStripMenuItem
        '
        Me.VirtualSerialPort3ToolStripMenuItem.Name = "VirtualSerialPort3ToolStripMenuItem"
        Me.VirtualSerialPort3ToolStripMenuItem.Size = New System.Drawing.Size(176, 22)
        Me.VirtualSerialPort3ToolStripMenuItem.Text = "Virtual Serial Port3"
        '
        'VirtualSerialPort4ToolStripMenuItem
        '
        Me.VirtualSerialPort4ToolStripMenuItem.Name = "VirtualSerialPort4ToolStripMenuItem"
        Me.VirtualSerialPort4ToolStripMenuItem.Size = New System.Drawing.Size(176, 22)
        Me.VirtualSerialPort4ToolStripMenuItem.Text = "Virtual Serial Port4"
        '
        'VirtualSerialPort5ToolStripMenuItem
        '
        Me.VirtualSerialPort5ToolStripMenuItem.Name = "VirtualSerialPort5ToolStripMenuItem"
        Me.VirtualSerialPort5ToolStripMenuItem.Size = New System.Drawing.Size(176, 22)
        Me.VirtualSerialPort5ToolStripMenuItem.Text = "Virtual Serial Port5"
        '
        'VirtualSerialPort6ToolStripMenuItem
        '
        Me.VirtualSerialPort6ToolStripMenuItem.Name = "VirtualSerialPort6ToolStripMenuItem"
        Me.VirtualSerialPort6ToolStripMenuItem.Size = New System.Drawing.Size(176, 22)
        Me.VirtualSerialPort6ToolStripMenuItem.Text = "Virtual Serial Port6"
        '
        'VirtualSerialPort7ToolStripMenuItem
        '
        Me.VirtualSerialPort7ToolStripMenuItem.Name = "VirtualSerialPort7ToolStripMenuItem"
        Me.VirtualSerialPort7ToolStripMenuItem.Size = New System.Drawing.Size(176, 22)
        Me.VirtualSerialPort7ToolStripMenuItem.Text = "Virtual Serial Port7"
        '
        'VirtualSerialPort8ToolStripMenuItem
        '
        Me.VirtualSerialPort8ToolStripMenuItem.Name = "VirtualSerialPort8ToolStripMenuItem"
        Me.VirtualSerialPort8ToolStripMenuItem.Size = New System.Drawing.Size(176, 22)
        Me.VirtualSerialPort8ToolStripMenuItem.Text = "Virtual Serial Port8"
        '
        'VirtualSerialPort9ToolStripMenuItem
        '
        Me.VirtualSerialPort9ToolStripMenuItem.Name = "VirtualSerialPort9ToolStripMenuItem"
        Me.VirtualSerialPort9ToolStripMenuItem.Size = New System.Drawing.Size(176, 22)
        Me.VirtualSerialPort9ToolStripMenuItem.Text = "Virtual Serial Port9"
        '
        'VirtualSerialPort10ToolStripMenuItem
        '
        Me.VirtualSerialPort10ToolStripMenuItem.Name = "VirtualSerialPort10ToolStripMenuItem"
        Me.VirtualSerialPort10ToolStripMenuItem.Size = New System.Drawing.Size(176, 22)
        Me.VirtualSerialPort10ToolStripMenuItem.Text = "Virtual Serial Port10"
        '
        'VirtualSerialPort11ToolStripMenuItem
        '
        Me.VirtualSerialPort11ToolStripMenuItem.Name = "VirtualSerialPort11ToolStripMenuItem"
        Me.VirtualSerialPort11ToolStripMenuItem.Size = New System.Drawing.Size(176, 22)
        Me.VirtualSerialPort11ToolStripMenuItem.Text = "Virtual Serial Port11"
        '
        'VirtualSerialPort12ToolStripMenuItem
        '
        Me.VirtualSerialPort12ToolStripMenuItem.Name = "VirtualSerialPort12ToolStripMenuItem"
        Me.VirtualSerialPort12ToolStripMenuItem.Size = New System.Drawing.Size(176, 22)
        Me.VirtualSerialPort12ToolStripMenuItem.Text = "Virtual Serial Port12"
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(245, 22)
        Me.AboutToolStripMenuItem.Text = "About..."
        '
        'HelpMeToolStripMenuItem
        '
        Me.HelpMeToolStripMenuItem.Name = "HelpMeToolStripMenuItem"
        Me.HelpMeToolStripMenuItem.Size = New System.Drawing.Size(245, 22)
        Me.HelpMeToolStripMenuItem.Text = "Help me"
        '
        'ListView1
        '
        Me.ListView1.Dock = System.Windows.Forms.DockStyle.Left
        Me.ListView1.FullRowSelect = True
        Me.ListView1.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.ListView1.HideSelection = False
        Me.ListView1.Location = New System.Drawing.Point(0, 24)
        Me.ListView1.MultiSelect = False
        Me.ListView1.Name = "ListView1"
        Me.ListView1.ShowItemToolTips = True
        Me.ListView1.Size = New System.Drawing.Size(96, 306)
        Me.ListView1.TabIndex = 2
        Me.ListView1.UseCompatibleStateImageBehavior = False
        '
        'statusMain
        '
        Me.statusMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusCOM_name, Me.ToolStripStatusToolEnable, Me.ToolStripStatusProtocol, Me.ToolStripStatusCANBaudRate, Me.ToolStripStatusCANTerminator, Me.ToolStripStatusHardWareVersion})
        Me.statusMain.Location = New System.Drawing.Point(96, 308)
        Me.statusMain.Name = "statusMain"
        Me.statusMain.Size = New System.Drawing.Size(701, 22)
        Me.statusMain.TabIndex = 3
        Me.statusMain.Text = "StatusStrip1"
        '
        'ToolStripStatusCOM_name
        '
        Me.ToolStripStatusCOM_name.Name = "ToolStripStatusCOM_name"
        Me.ToolStripStatusCOM_name.Size = New System.Drawing.Size(53, 17)
        Me.ToolStripStatusCOM_name.Text = "COM1    "
        '
        'ToolStripStatusToolEnable
        '
        Me.ToolStripStatusToolEnable.Name = "ToolStripStatusToolEnable"
        Me.ToolStripStatusToolEnable.Size = New System.Drawing.Size(174, 17)
        Me.ToolStripStatusToolEnable.Text = "Disconnected with Simulator     "
        '
        'ToolStripStatusProtocol
        '
        Me.ToolStripStatusProtocol.Name = "ToolStripStatusProtocol"
        Me.ToolStripStatusProtocol.Size = New System.Drawing.Size(117, 17)
        Me.ToolStripStatusProtocol.Text = "Protocol: CAN Bus    "
        '
        'ToolStripStatusCANBaudRate
        '
        Me.ToolStripStatusCANBaudRate.Name = "ToolStripStatusCANBaudRate"
        Me.ToolStripStatusCANBaudRate.Size = New System.Drawing.Size(164, 17)
        Me.ToolStripStatusCANBaudRate.Text = "CAN Baud Rate: 250000 bps    "
        '
        'ToolStripStatusCANTerminator
        '
        Me.ToolStripStatusCANTerminator.Name = "ToolStripStatusCANTerminator"
        Me.ToolStripStatusCANTerminator.Size = New System.Drawing.Size(131, 17)
        Me.ToolStripStatusCANTerminator.Text = "Terminator Resistor ON"
        '
        'ToolStripStatusHardWareVersion
        '
        Me.ToolStripStatusHardWareVersion.Name = "ToolStripStatusHardWareVersion"
        Me.ToolStripStatusHardWareVersion.Size = New System.Drawing.Size(121, 15)
        Me.ToolStripStatusHardWareVersion.Text = "ToolStripStatusLabel1"
        Me.ToolStripStatusHardWareVersion.Visible = False
        '
        'timControl
        '
        Me.timControl.Interval = 150
        '
        'ProjectNShape
        '
        Me.ProjectNShape.Description = Nothing
        Me.ProjectNShape.LibrarySearchPaths = CType(resources.GetObject("ProjectNShape.LibrarySearchPaths"), System.Collections.Generic.IList(Of String))
        Me.ProjectNShape.Name = Nothing
        Me.ProjectNShape.Repository = Me.CachedRepository1
        RoleBasedSecurityManager1.CurrentRole = Dataweb.NShape.StandardRole.Administrator
        RoleBasedSecurityManager1.CurrentRoleName = "Administrator"
        Me.ProjectNShape.SecurityManager = RoleBasedSecurityManager1
        '
        'CachedRepository1
        '
        Me.CachedRepository1.ProjectName = Nothing
        Me.CachedRepository1.Store = Me.XmlStore1
        Me.CachedRepository1.Version = 0
        '
        'XmlStore1
        '
        Me.XmlStore1.DesignFileName = ""
        Me.XmlStore1.DirectoryName = ""
        Me.XmlStore1.FileExtension = ".xml"
        Me.XmlStore1.ImageLocation = Dataweb.NShape.XmlStore.ImageFileLocation.Directory
        Me.XmlStore1.ProjectFilePath = ".xml"
        Me.XmlStore1.ProjectName = ""
        '
        'DiagramSetController1
        '
        Me.DiagramSetController1.ActiveTool = Nothing
        Me.DiagramSetController1.Project = Me.ProjectNShape
        '
        'ToolSetController1
        '
        Me.ToolSetController1.DiagramSetController = Me.DiagramSetController1
        '
        'ToolSetListViewPresenter1
        '
        Me.ToolSetListViewPresenter1.HideDeniedMenuItems = True
        Me.ToolSetListViewPresenter1.ListView = Me.ListView1
        Me.ToolSetListViewPresenter1.ShowDefaultContextMenu = False
        Me.ToolSetListViewPresenter1.ToolSetController = Me.ToolSetController1
        '
        'CanCtrl1
        '
        Me.CanCtrl1.BaudRate = 250000
        Me.CanCtrl1.DeviceQTY = 1
        Me.CanCtrl1.RxWatchdog0Enable = False
        Me.CanCtrl1.RxWatchdog1Enable = False
        Me.CanCtrl1.RxWatchdog2Enable = False
        Me.CanCtrl1.RxWatchdog3Enable = False
        Me.CanCtrl1.RxWatchdog4Enable = False
        Me.CanCtrl1.RxWatchdog5Enable = False
        Me.CanCtrl1.RxWatchdog6Enable = False
        Me.CanCtrl1.RxWatchdog7Enable = False
        Me.CanCtrl1.RxWatchdogCANID = New String() {"10000000x", "10000000x", "10000000x", "10000000x", "10000000x", "10000000x", "10000000x", "10000000x"}
        Me.CanCtrl1.TxWatchdog0Enable = False
        Me.CanCtrl1.TxWatchdog1Enable = False
        Me.CanCtrl1.TxWatchdog2Enable = False
        Me.CanCtrl1.TxWatchdog3Enable = False
        Me.CanCtrl1.TxWatchdog4Enable = False
        Me.CanCtrl1.TxWatchdog5Enable = False
        Me.CanCtrl1.TxWatchdog6Enable = False
        Me.CanCtrl1.TxWatchdog7Enable = False
        Me.CanCtrl1.TxWatchdogCANID = New String() {"10000000x", "10000000x", "10000000x", "10000000x", "10000000x", "10000000x", "10000000x", "10000000x"}
        '
        'VrSerialPort1
        '
        Me.VrSerialPort1.PortName = "VCOM1"
        Me.VrSerialPort1.Side = "C"
        '
        'timExternalApp
        '
        Me.timExternalApp.Interval = 250
        '
        'frmPCUtility
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(797, 330)
        Me.Controls.Add(Me.statusMain)
        Me.Controls.Add(Me.ListView1)
        Me.Controls.Add(Me.menuMain)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.IsMdiContainer = True
        Me.MainMenuStrip = Me.menuMain
        Me.Name = "frmPCUtility"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "CAN Simulator"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.menuMain.ResumeLayout(False)
        Me.menuMain.PerformLayout()
        Me.statusMain.ResumeLayout(False)
        Me.statusMain.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
