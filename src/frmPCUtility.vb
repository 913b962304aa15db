<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmPCUtility
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Per-device state below is indexed 0 to 4, so any new per-device array must keep upper bound
    ''' 4 to line up with frmDevice and the register arrays.
    ''' </summary>
    Public DeviceComPort As String
    Public DeviceComPort_Is_open As Boolean = False
    ''' <summary>
    ''' These dialogs are built in field initializers, which run before InitializeComponent in Sub
    ''' New, so the form's controls are still Nothing while their constructors run.
    ''' </summary>
    Public diaBUSConfig As New diaBusSetting(Me)
    Public diaDeviceConfig As New diaDeviceSetting(Me)
    ''' <summary>
    ''' VB upper bounds are inclusive, so this holds five forms, indices 0 to 4.
    ''' </summary>
    Public frmDevice(4) As frmState

    ''' <summary>
    ''' These three file names start as Nothing until assigned.
    ''' </summary>
    Private FileName4BusConfig As String
    Private FileName4DeviceConfig As String
    Private FileName4StateMachine As String

    Public ConFigDevice As ConFigDeviceStru

    ''' <summary>
    ''' The first index is the device (0 to 4) and the second is the full 16-bit register address (0
    ''' to 65535). That is 5 × 65536 = 327,680 entries per array.
    ''' </summary>
    Public ReadReg_g(4, 65535) As UInt16
    ''' <summary>
    ''' WriteReg_g has the same shape as ReadReg_g, so at 2 bytes per UInt16 each array holds
    ''' 327,680 × 2 = 655,360 bytes.
    ''' </summary>
    Public WriteReg_g(4, 65535) As UInt16

    ''' <summary>
    ''' .NET stores each Boolean array element in one byte, so this array and DiscreteReg_g take
    ''' 327,680 bytes each.
    ''' </summary>
    Public CoilReg_g(4, 65535) As Boolean

    Public DiscreteReg_g(4, 65535) As Boolean
    ''' <summary>
    ''' Both bounds are inclusive, giving 5 devices × 5 inputs = 25 flags.
    ''' </summary>
    Public DigitalInput_g(4, 4) As Boolean
    ''' <summary>
    ''' There is one flag per device, and the length must stay 5 to match the device dimension of
    ''' the register arrays.
    ''' </summary>
    Public EnableCom_g() As Boolean = {True, True, True, True, True}
    ''' <summary>
    ''' Upper bound 32 gives 33 inputs per device.
    ''' </summary>
    Public FaultInput_g(4, 32) As Boolean
    ''' <summary>
    ''' WarningInput_g keeps the same 5 × 33 shape as FaultInput_g, so one input index can address
    ''' both arrays.
    ''' </summary>
    Public WarningInput_g(4, 32) As Boolean
    ''' <summary>
    ''' All five reset flags start False.
    ''' </summary>
    Public Reset_Device_g() As Boolean = {False, False, False, False, False}

    ''' <summary>
    ''' These are jagged arrays with one slot per device. Each inner array stays Nothing until it is
    ''' assigned, so do not index into it before then.
    ''' </summary>
    Private NextSeq(4)() As Integer
    Private NextSeq_Fail(4)() As Integer
    Public script(4)() As ISCript
    Private TimeOut(4)() As UInt16
    Public dirty(4)() As Boolean

    ''' <summary>
    ''' These five per-device flags default to False. EntireStateMachine_Modified below is a single
    ''' flag shared by all devices.
    ''' </summary>
    Public StateMachineModified(4) As Boolean
    Public EntireStateMachine_Modified As Boolean

    ''' <summary>
    ''' Indexed (device)(range number 0 to 9). Each inner array needs an entry for every range the
    ''' layout enables, so up to ten.
    ''' </summary>
    Private ReadReg_Modified(4)() As Boolean
    ''' <summary>
    ''' DiscreteReg_Modified uses the same (device)(range) indexing as ReadReg_Modified. Its inner
    ''' arrays are likewise Nothing until assigned.
    ''' </summary>
    Private DiscreteReg_Modified(4)() As Boolean
    ''' <summary>
    ''' Unlike StateMachineModified, every entry here starts True. Keep the length at five to match
    ''' EnableCom_g.
    ''' </summary>
    Private EnableCom_Modified() As Boolean = {True, True, True, True, True}

    ''' <summary>
    ''' Each of the five entries defaults to 0, which is why ActivateState_old starts at -1.
    ''' </summary>
    Private ActivateState(4) As Integer
    ''' <summary>
    ''' Starts at -1 so it differs from ActivateState, which defaults to 0, on the first comparison.
    ''' </summary>
    Private ActivateState_old() As Integer = {-1, -1, -1, -1, -1}


    ''' <summary>
    ''' Each string is Nothing until assigned.
    ''' </summary>
    Private Text4ResumeDisplay(4) As String

    ''' <summary>
    ''' This is one flag for the whole form, not one per device like the arrays around it.
    ''' </summary>
    Private FirstTimeEnterState As Boolean

    Private Wait4Display(4) As Integer
    Private Const DISPALYTIME4TEMPORAL_STATE = 4

    ''' <summary>
    ''' Controls are Nothing before InitializeComponent returns, so any code added here that touches
    ''' them must follow that call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form 覆寫 Dispose 以清除元件清單。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally makes the base Dispose run even if disposing the components throws.
        Try
            ' When disposing is False, the call comes from finalization and the managed components
            ' must not be touched, so only the base class cleanup runs.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    '為 Windows Form 設計工具的必要項
    Private components As System.ComponentModel.IContainer

    '注意: 以下為 Windows Form 設計工具所需的程序
    '可以使用 Windows Form 設計工具進行修改。
    '請不要使用程式碼編輯器進行修改。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPCUtility))
        Dim RoleBasedSecurityManager1 As Dataweb.NShape.RoleBasedSecurityManager = New Dataweb.NShape.RoleBasedSecurityManager()
        Me.menuMain = New System.Windows.Forms.MenuStrip()
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveAsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveAllToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InitialStateLockToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SimulaorSettingsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BusSettingsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DevicesSettingsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExternalInputsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FaultInputsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.WarningInputsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MonitorRegsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.WindowsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CascadeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HorizontlTitleToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VerticalTitleToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuItemComOnline = New System.Windows.Forms.ToolStripMenuItem()
        Me.ListView1 = New System.Windows.Forms.ListView()
        Me.statusMain = New System.Windows.Forms.StatusStrip()
        Me.statusLabel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.statusProgress = New System.Windows.Forms.ToolStripProgressBar()
        Me.ModbusCtrl = New WSMBS.WSMBSControl(Me.components)
        Me.timControl = New System.Windows.Forms.Timer(Me.components)
        Me.ProjectNShape = New Dataweb.NShape.Project(Me.components)
        Me.CachedRepository1 = New Dataweb.NShape.Advanced.CachedRepository()
        Me.XmlStore1 = New Dataweb.NShape.XmlStore()
        Me.DiagramSetController1 = New Dataweb.NShape.Controllers.DiagramSetController()
        Me.ToolSetController1 = New Dataweb.NShape.Controllers.ToolSetController()
        Me.ToolSetListViewPresenter1 = New Dataweb.NShape.WinFormsUI.ToolSetListViewPresenter(Me.components)
        Me.menuMain.SuspendLayout()
        Me.statusMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'menuMain
        '
        Me.menuMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.SimulaorSettingsToolStripMenuItem, Me.ExternalInputsToolStripMenuItem, Me.MonitorRegsToolStripMenuItem, Me.WindowsToolStripMenuItem, Me.menuItemComOnline})
        Me.menuMain.Location = New System.Drawing.Point(0, 0)
        Me.menuMain.Name = "menuMain"
        Me.menuMain.Size = New System.Drawing.Size(797, 24)
        Me.menuMain.TabIndex = 1
        Me.menuMain.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewToolStripMenuItem, Me.OpenToolStripMenuItem, Me.SaveToolStripMenuItem, Me.SaveAsToolStripMenuItem, Me.SaveAllToolStripMenuItem, Me.InitialStateLockToolStripMenuItem, Me.ExitToolStripMenuItem})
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
        'OpenToolStripMenuItem
        '
        Me.OpenToolStripMenuItem.Name = "OpenToolStripMenuItem"
        Me.OpenToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.O), System.Windows.Forms.Keys)
        Me.OpenToolStripMenuItem.Size = New System.Drawing.Size(219, 22)
        Me.OpenToolStripMenuItem.Text = "Open"
        '
        'SaveToolStripMenuItem
        '
        Me.SaveToolStripMenuItem.Name = "SaveToolStripMenuItem"
        Me.SaveToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.SaveToolStripMenuItem.Size = New System.Drawing.Size(219, 22)
        Me.SaveToolStripMenuItem.Text = "Save"
        '
        'SaveAsToolStripMenuItem
        '
        Me.SaveAsToolStripMenuItem.Name = "SaveAsToolStripMenuItem"
        Me.SaveAsToolStripMenuItem.Size = New System.Drawing.Size(219, 22)
        Me.SaveAsToolStripMenuItem.Text = "Save As ..."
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
        Me.SimulaorSettingsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BusSettingsToolStripMenuItem, Me.DevicesSettingsToolStripMenuItem})
        Me.SimulaorSettingsToolStripMenuItem.Name = "SimulaorSettingsToolStripMenuItem"
        Me.SimulaorSettingsToolStripMenuItem.Size = New System.Drawing.Size(115, 20)
        Me.SimulaorSettingsToolStripMenuItem.Text = "Simulator Settings"
        '
        'BusSettingsToolStripMenuItem
        '
        Me.BusSettingsToolStripMenuItem.Name = "BusSettingsToolStripMenuItem"
        Me.BusSettingsToolStripMenuItem.Size = New System.Drawing.Size(159, 22)
        Me.BusSettingsToolStripMenuItem.Text = "Bus Settings"
        '
        'DevicesSettingsToolStripMenuItem
        '
        Me.DevicesSettingsToolStripMenuItem.Name = "DevicesSettingsToolStripMenuItem"
        Me.DevicesSettingsToolStripMenuItem.Size = New System.Drawing.Size(159, 22)
        Me.DevicesSettingsToolStripMenuItem.Text = "Devices Settings"
        '
        'ExternalInputsToolStripMenuItem
        '
        Me.ExternalInputsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FaultInputsToolStripMenuItem, Me.WarningInputsToolStripMenuItem})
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
        'MonitorRegsToolStripMenuItem
        '
        Me.MonitorRegsToolStripMenuItem.Name = "MonitorRegsToolStripMenuItem"
        Me.MonitorRegsToolStripMenuItem.Size = New System.Drawing.Size(90, 20)
        Me.MonitorRegsToolStripMenuItem.Text = "Monitor Regs"
        '
        'WindowsToolStripMenuItem
        '
        Me.WindowsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CascadeToolStripMenuItem, Me.HorizontlTitleToolStripMenuItem, Me.VerticalTitleToolStripMenuItem})
        Me.WindowsToolStripMenuItem.Name = "WindowsToolStripMenuItem"
        Me.WindowsToolStripMenuItem.Size = New System.Drawing.Size(68, 20)
        Me.WindowsToolStripMenuItem.Text = "Windows"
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
        Me.statusMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.statusLabel, Me.statusProgress})
        Me.statusMain.Location = New System.Drawing.Point(96, 308)
        Me.statusMain.Name = "statusMain"
        Me.statusMain.Size = New System.Drawing.Size(701, 22)
        Me.statusMain.TabIndex = 3
        Me.statusMain.Text = "StatusStrip1"
        '
        'statusLabel
        '
        Me.statusLabel.Name = "statusLabel"
        Me.statusLabel.Size = New System.Drawing.Size(10, 17)
        Me.statusLabel.Text = " "
        '
        'statusProgress
        '
        Me.statusProgress.Name = "statusProgress"
        Me.statusProgress.Size = New System.Drawing.Size(300, 16)
        '
        'ModbusCtrl
        '
        Me.ModbusCtrl.BaudRate = 115200
        Me.ModbusCtrl.Mode = WSMBS.Mode.RTU
        Me.ModbusCtrl.Parity = WSMBS.Parity.NoParity
        Me.ModbusCtrl.PortName = "COM1"
        Me.ModbusCtrl.RemoveEcho = False
        Me.ModbusCtrl.ResponseTimeout = 1000
        Me.ModbusCtrl.StopBits = System.IO.Ports.StopBits.One
        '
        'timControl
        '
        Me.timControl.Interval = 20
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
        Me.Text = "PC Utility"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.menuMain.ResumeLayout(False)
        Me.menuMain.PerformLayout()
        Me.statusMain.ResumeLayout(False)
        Me.statusMain.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    ''' <summary>
    ''' Because these fields are WithEvents, assigning a new instance moves any Handles-clause
    ''' handlers to it automatically.
    ''' </summary>
    Friend WithEvents menuMain As System.Windows.Forms.MenuStrip
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SimulaorSettingsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BusSettingsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DevicesSettingsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExternalInputsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FaultInputsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WarningInputsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MonitorRegsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WindowsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuItemComOnline As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' The ToolSetListViewPresenter1 fills ListView1 from the tool set. ListView1 is docked left at
    ''' 96 pixels wide and allows one selection at a time.
    ''' </summary>
    Friend WithEvents ListView1 As System.Windows.Forms.ListView
    Friend WithEvents statusMain As System.Windows.Forms.StatusStrip
    Friend WithEvents statusLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents statusProgress As System.Windows.Forms.ToolStripProgressBar
    ''' <summary>
    ''' InitializeComponent sets this control to RTU mode on COM1 at 115200 baud, with no parity,
    ''' one stop bit and a ResponseTimeout of 1000.
    ''' </summary>
    Friend WithEvents ModbusCtrl As WSMBS.WSMBSControl
    Friend WithEvents OpenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveAsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveAllToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' The Interval is 20 ms, which is up to 50 ticks per second, on the UI thread. Enabled is
    ''' never set, so the timer stays off until code starts it.
    ''' </summary>
    Friend WithEvents timControl As System.Windows.Forms.Timer
    ''' <summary>
    ''' The NShape chain is wired as XmlStore1 (".xml" files) → CachedRepository1 → ProjectNShape →
    ''' DiagramSetController1 → ToolSetController1 → ToolSetListViewPresenter1. The project's
    ''' security manager runs with the Administrator role.
    ''' </summary>
    Friend WithEvents ProjectNShape As Dataweb.NShape.Project
    Friend WithEvents DiagramSetController1 As Dataweb.NShape.Controllers.DiagramSetController
    Friend WithEvents CachedRepository1 As Dataweb.NShape.Advanced.CachedRepository
    Friend WithEvents XmlStore1 As Dataweb.NShape.XmlStore
    Friend WithEvents ToolSetController1 As Dataweb.NShape.Controllers.ToolSetController
    Friend WithEvents ToolSetListViewPresenter1 As Dataweb.NShape.WinFormsUI.ToolSetListViewPresenter
    Friend WithEvents CascadeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HorizontlTitleToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VerticalTitleToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NewToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InitialStateLockToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

End Class
