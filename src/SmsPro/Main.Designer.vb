Namespace SMSPro
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Main
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Main))
        Dim ListViewGroup1 As System.Windows.Forms.ListViewGroup = New System.Windows.Forms.ListViewGroup("---------------DHCX---------------", System.Windows.Forms.HorizontalAlignment.Left)
        Dim ListViewGroup2 As System.Windows.Forms.ListViewGroup = New System.Windows.Forms.ListViewGroup("DC", System.Windows.Forms.HorizontalAlignment.Left)
        Dim ListViewGroup3 As System.Windows.Forms.ListViewGroup = New System.Windows.Forms.ListViewGroup("AC", System.Windows.Forms.HorizontalAlignment.Left)
        Dim ListViewGroup4 As System.Windows.Forms.ListViewGroup = New System.Windows.Forms.ListViewGroup("UAC", System.Windows.Forms.HorizontalAlignment.Left)
        Dim ListViewGroup5 As System.Windows.Forms.ListViewGroup = New System.Windows.Forms.ListViewGroup("Other", System.Windows.Forms.HorizontalAlignment.Left)
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.MenuToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.SettingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ConfigurationsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NodeManagerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AlarmDefiniToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PriorityAlarmTableToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.OparatorManagerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HuongDanSuDungToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.KiểuHiểnThịToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LargeIconToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SmalIconToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ListToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LedIconTypeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CubeIconTypeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InformationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SắXếpTheoZoneToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AddNumberToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PanelMenuStrip = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.XemThôngTinToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AddSốĐTToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.XemCảnhBáoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.general_devices = New System.Windows.Forms.ImageList(Me.components)
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.NotifyIcon1 = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.dc_device = New System.Windows.Forms.ImageList(Me.components)
        Me.genset_device = New System.Windows.Forms.ImageList(Me.components)
        Me.SerialPort1 = New System.IO.Ports.SerialPort(Me.components)
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Cbutton2 = New SMSPro.Cbutton()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Cbutton1 = New SMSPro.Cbutton()
        Me.StatusStrip2 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.SplitContainer2 = New System.Windows.Forms.SplitContainer()
        Me.ListView1 = New System.Windows.Forms.ListView()
        Me.ListView3 = New System.Windows.Forms.ListView()
        Me.ColumnHeader6 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader7 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader9 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader14 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader15 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader16 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader17 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader18 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ContextMenuStrip3 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.DeleteAlarmToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.ListView2 = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader8 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader5 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ContextMenuStrip2 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.AckAlarmToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ClearLogToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ClearLogAllToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.XuấtFileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.ListView4 = New System.Windows.Forms.ListView()
        Me.ColumnHeader10 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader11 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader12 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader13 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripSplitButton1 = New System.Windows.Forms.ToolStripSplitButton()
        Me.SMSPort = New System.IO.Ports.SerialPort(Me.components)
        Me.SmsTimer = New System.Windows.Forms.Timer(Me.components)
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.ContextMenuStrip4 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.DisableAlarmToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EnableAlarmToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuStrip1.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.PanelMenuStrip.SuspendLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.StatusStrip2.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.SplitContainer2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer2.Panel1.SuspendLayout()
        Me.SplitContainer2.Panel2.SuspendLayout()
        Me.SplitContainer2.SuspendLayout()
        Me.ContextMenuStrip3.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.ContextMenuStrip2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.ContextMenuStrip4.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.ImageScalingSize = New System.Drawing.Size(22, 22)
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuToolStripMenuItem, Me.ConfigurationsToolStripMenuItem, Me.HelpToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1052, 30)
        Me.MenuStrip1.TabIndex = 1
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'MenuToolStripMenuItem
        '
        Me.MenuToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripSeparator2, Me.SettingToolStripMenuItem, Me.ToolStripSeparator1, Me.ExitToolStripMenuItem})
        Me.MenuToolStripMenuItem.Image = My.Resources.Resources.menuindex
        Me.MenuToolStripMenuItem.Name = "MenuToolStripMenuItem"
        Me.MenuToolStripMenuItem.Size = New System.Drawing.Size(72, 26)
        Me.MenuToolStripMenuItem.Text = "Menu"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(120, 6)
        '
        'SettingToolStripMenuItem
        '
        Me.SettingToolStripMenuItem.Image = My.Resources.Resources.Setting_icon
        Me.SettingToolStripMenuItem.Name = "SettingToolStripMenuItem"
        Me.SettingToolStripMenuItem.Size = New System.Drawing.Size(123, 22)
        Me.SettingToolStripMenuItem.Text = "Cài đặt...."
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(120, 6)
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Image = My.Resources.Resources.Symbols_Delete_icon
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(123, 22)
        Me.ExitToolStripMenuItem.Text = "Thoát"
        '
        'ConfigurationsToolStripMenuItem
        '
        Me.ConfigurationsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NodeManagerToolStripMenuItem, Me.AlarmDefiniToolStripMenuItem, Me.PriorityAlarmTableToolStripMenuItem1, Me.ToolStripSeparator3, Me.OparatorManagerToolStripMenuItem})
        Me.ConfigurationsToolStripMenuItem.Image = My.Resources.Resources.operators
        Me.ConfigurationsToolStripMenuItem.Name = "ConfigurationsToolStripMenuItem"
        Me.ConfigurationsToolStripMenuItem.Size = New System.Drawing.Size(77, 26)
        Me.ConfigurationsToolStripMenuItem.Text = "Config"
        '
        'NodeManagerToolStripMenuItem
        '
        Me.NodeManagerToolStripMenuItem.Image = My.Resources.Resources.New_Bitmap_Image
        Me.NodeManagerToolStripMenuItem.Name = "NodeManagerToolStripMenuItem"
        Me.NodeManagerToolStripMenuItem.Size = New System.Drawing.Size(177, 22)
        Me.NodeManagerToolStripMenuItem.Text = " Site Management"
        '
        'AlarmDefiniToolStripMenuItem
        '
        Me.AlarmDefiniToolStripMenuItem.Image = My.Resources.Resources.alarmimages
        Me.AlarmDefiniToolStripMenuItem.Name = "AlarmDefiniToolStripMenuItem"
        Me.AlarmDefiniToolStripMenuItem.Size = New System.Drawing.Size(177, 22)
        Me.AlarmDefiniToolStripMenuItem.Text = "Node Management"
        '
        'PriorityAlarmTableToolStripMenuItem1
        '
        Me.PriorityAlarmTableToolStripMenuItem1.Image = My.Resources.Resources.index
        Me.PriorityAlarmTableToolStripMenuItem1.Name = "PriorityAlarmTableToolStripMenuItem1"
        Me.PriorityAlarmTableToolStripMenuItem1.Size = New System.Drawing.Size(177, 22)
        Me.PriorityAlarmTableToolStripMenuItem1.Text = "Priority table"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(174, 6)
        '
        'OparatorManagerToolStripMenuItem
        '
        Me.OparatorManagerToolStripMenuItem.Image = My.Resources.Resources.operators
        Me.OparatorManagerToolStripMenuItem.Name = "OparatorManagerToolStripMenuItem"
        Me.OparatorManagerToolStripMenuItem.Size = New System.Drawing.Size(177, 22)
        Me.OparatorManagerToolStripMenuItem.Text = "Users"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HuongDanSuDungToolStripMenuItem, Me.AboutToolStripMenuItem})
        Me.HelpToolStripMenuItem.Image = My.Resources.Resources.hhindex
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(66, 26)
        Me.HelpToolStripMenuItem.Text = "Help"
        '
        'HuongDanSuDungToolStripMenuItem
        '
        Me.HuongDanSuDungToolStripMenuItem.Image = My.Resources.Resources.help2images
        Me.HuongDanSuDungToolStripMenuItem.Name = "HuongDanSuDungToolStripMenuItem"
        Me.HuongDanSuDungToolStripMenuItem.Size = New System.Drawing.Size(183, 22)
        Me.HuongDanSuDungToolStripMenuItem.Text = "Huong Dan Su Dung"
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Image = My.Resources.Resources.abountimages
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(183, 22)
        Me.AboutToolStripMenuItem.Text = "About"
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.KiểuHiểnThịToolStripMenuItem, Me.CToolStripMenuItem, Me.InformationToolStripMenuItem, Me.SắXếpTheoZoneToolStripMenuItem, Me.AddNumberToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(142, 114)
        '
        'KiểuHiểnThịToolStripMenuItem
        '
        Me.KiểuHiểnThịToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LargeIconToolStripMenuItem, Me.SmalIconToolStripMenuItem, Me.ListToolStripMenuItem, Me.TileToolStripMenuItem})
        Me.KiểuHiểnThịToolStripMenuItem.Image = My.Resources.Resources.viewimages
        Me.KiểuHiểnThịToolStripMenuItem.Name = "KiểuHiểnThịToolStripMenuItem"
        Me.KiểuHiểnThịToolStripMenuItem.Size = New System.Drawing.Size(141, 22)
        Me.KiểuHiểnThịToolStripMenuItem.Text = "View"
        '
        'LargeIconToolStripMenuItem
        '
        Me.LargeIconToolStripMenuItem.Image = My.Resources.Resources.large_icon
        Me.LargeIconToolStripMenuItem.Name = "LargeIconToolStripMenuItem"
        Me.LargeIconToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.LargeIconToolStripMenuItem.Text = "Large Icon"
        '
        'SmalIconToolStripMenuItem
        '
        Me.SmalIconToolStripMenuItem.Image = My.Resources.Resources.smallicon
        Me.SmalIconToolStripMenuItem.Name = "SmalIconToolStripMenuItem"
        Me.SmalIconToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.SmalIconToolStripMenuItem.Text = "Small Icon"
        '
        'ListToolStripMenuItem
        '
        Me.ListToolStripMenuItem.Image = My.Resources.Resources.list
        Me.ListToolStripMenuItem.Name = "ListToolStripMenuItem"
        Me.ListToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.ListToolStripMenuItem.Text = "List"
        '
        'TileToolStripMenuItem
        '
        Me.TileToolStripMenuItem.Image = My.Resources.Resources.tital
        Me.TileToolStripMenuItem.Name = "TileToolStripMenuItem"
        Me.TileToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.TileToolStripMenuItem.Text = "Tile"
        '
        'CToolStripMenuItem
        '
        Me.CToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LedIconTypeToolStripMenuItem, Me.CubeIconTypeToolStripMenuItem})
        Me.CToolStripMenuItem.Image = My.Resources.Resources.images__1_
        Me.CToolStripMenuItem.Name = "CToolStripMenuItem"
        Me.CToolStripMenuItem.Size = New System.Drawing.Size(141, 22)
        Me.CToolStripMenuItem.Text = "Change Icon"
        '
        'LedIconTypeToolStripMenuItem
        '
        Me.LedIconTypeToolStripMenuItem.Image = My.Resources.Resources.normal
        Me.LedIconTypeToolStripMenuItem.Name = "LedIconTypeToolStripMenuItem"
        Me.LedIconTypeToolStripMenuItem.Size = New System.Drawing.Size(154, 22)
        Me.LedIconTypeToolStripMenuItem.Text = "Led Icon type"
        '
        'CubeIconTypeToolStripMenuItem
        '
        Me.CubeIconTypeToolStripMenuItem.Image = My.Resources.Resources.devices_normal
        Me.CubeIconTypeToolStripMenuItem.Name = "CubeIconTypeToolStripMenuItem"
        Me.CubeIconTypeToolStripMenuItem.Size = New System.Drawing.Size(154, 22)
        Me.CubeIconTypeToolStripMenuItem.Text = "Cube Icon type"
        '
        'InformationToolStripMenuItem
        '
        Me.InformationToolStripMenuItem.Image = My.Resources.Resources.grp_type
        Me.InformationToolStripMenuItem.Name = "InformationToolStripMenuItem"
        Me.InformationToolStripMenuItem.Size = New System.Drawing.Size(141, 22)
        Me.InformationToolStripMenuItem.Text = "Group type"
        '
        'SắXếpTheoZoneToolStripMenuItem
        '
        Me.SắXếpTheoZoneToolStripMenuItem.Image = My.Resources.Resources.area_512__1_
        Me.SắXếpTheoZoneToolStripMenuItem.Name = "SắXếpTheoZoneToolStripMenuItem"
        Me.SắXếpTheoZoneToolStripMenuItem.Size = New System.Drawing.Size(141, 22)
        Me.SắXếpTheoZoneToolStripMenuItem.Text = "Group Zone"
        '
        'AddNumberToolStripMenuItem
        '
        Me.AddNumberToolStripMenuItem.Image = My.Resources.Resources.none
        Me.AddNumberToolStripMenuItem.Name = "AddNumberToolStripMenuItem"
        Me.AddNumberToolStripMenuItem.Size = New System.Drawing.Size(141, 22)
        Me.AddNumberToolStripMenuItem.Text = "None Group"
        '
        'PanelMenuStrip
        '
        Me.PanelMenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.XemThôngTinToolStripMenuItem, Me.AddSốĐTToolStripMenuItem, Me.XemCảnhBáoToolStripMenuItem})
        Me.PanelMenuStrip.Name = "PanelMenuStrip"
        Me.PanelMenuStrip.Size = New System.Drawing.Size(151, 70)
        '
        'XemThôngTinToolStripMenuItem
        '
        Me.XemThôngTinToolStripMenuItem.Name = "XemThôngTinToolStripMenuItem"
        Me.XemThôngTinToolStripMenuItem.Size = New System.Drawing.Size(150, 22)
        Me.XemThôngTinToolStripMenuItem.Text = "Xem thông tin"
        '
        'AddSốĐTToolStripMenuItem
        '
        Me.AddSốĐTToolStripMenuItem.Name = "AddSốĐTToolStripMenuItem"
        Me.AddSốĐTToolStripMenuItem.Size = New System.Drawing.Size(150, 22)
        Me.AddSốĐTToolStripMenuItem.Text = "Disable Alarm"
        '
        'XemCảnhBáoToolStripMenuItem
        '
        Me.XemCảnhBáoToolStripMenuItem.Name = "XemCảnhBáoToolStripMenuItem"
        Me.XemCảnhBáoToolStripMenuItem.Size = New System.Drawing.Size(150, 22)
        Me.XemCảnhBáoToolStripMenuItem.Text = "Xem cảnh báo"
        '
        'ImageList2
        '
        Me.ImageList2.ImageStream = CType(resources.GetObject("ImageList2.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList2.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList2.Images.SetKeyName(0, "disk_silver_time_machine.png")
        Me.ImageList2.Images.SetKeyName(1, "disk_silver_time_red.png")
        Me.ImageList2.Images.SetKeyName(2, "Symbols-Delete-icon.png")
        '
        'general_devices
        '
        Me.general_devices.ImageStream = CType(resources.GetObject("general_devices.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.general_devices.TransparentColor = System.Drawing.Color.Transparent
        Me.general_devices.Images.SetKeyName(0, "disconnect.png")
        Me.general_devices.Images.SetKeyName(1, "normal.png")
        Me.general_devices.Images.SetKeyName(2, "alarm.png")
        Me.general_devices.Images.SetKeyName(3, "loop.png")
        Me.general_devices.Images.SetKeyName(4, "disable.png")
        Me.general_devices.Images.SetKeyName(5, "disconnect_dv3.png")
        Me.general_devices.Images.SetKeyName(6, "devices_normal.png")
        Me.general_devices.Images.SetKeyName(7, "devices_redalarm.png")
        Me.general_devices.Images.SetKeyName(8, "devices_loop.png")
        Me.general_devices.Images.SetKeyName(9, "devices_disable.png")
        '
        'HelpProvider1
        '
        Me.HelpProvider1.HelpNamespace = "C:\Users\talvonex\Documents\BTS401.txt"
        '
        'NotifyIcon1
        '
        Me.NotifyIcon1.Icon = CType(resources.GetObject("NotifyIcon1.Icon"), System.Drawing.Icon)
        Me.NotifyIcon1.Text = "NotifyIcon1"
        Me.NotifyIcon1.Visible = True
        '
        'Timer1
        '
        Me.Timer1.Interval = 8000
        '
        'dc_device
        '
        Me.dc_device.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        Me.dc_device.ImageSize = New System.Drawing.Size(16, 16)
        Me.dc_device.TransparentColor = System.Drawing.Color.Transparent
        '
        'genset_device
        '
        Me.genset_device.ImageStream = CType(resources.GetObject("genset_device.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.genset_device.TransparentColor = System.Drawing.Color.Transparent
        Me.genset_device.Images.SetKeyName(0, "images.jpg")
        '
        'SerialPort1
        '
        Me.SerialPort1.PortName = "COM2"
        Me.SerialPort1.ReadTimeout = 50
        '
        'Timer2
        '
        Me.Timer2.Enabled = True
        Me.Timer2.Interval = 1000
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 30)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.Button1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Cbutton2)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Button4)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Button3)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Cbutton1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.StatusStrip2)
        Me.SplitContainer1.Panel1.RightToLeft = System.Windows.Forms.RightToLeft.No
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.TabControl1)
        Me.SplitContainer1.Panel2.Controls.Add(Me.StatusStrip1)
        Me.SplitContainer1.Size = New System.Drawing.Size(1052, 559)
        Me.SplitContainer1.SplitterDistance = 69
        Me.SplitContainer1.TabIndex = 2
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.GhostWhite
        Me.Button1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ForeColor = System.Drawing.Color.Green
        Me.Button1.Location = New System.Drawing.Point(0, 377)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(69, 40)
        Me.Button1.TabIndex = 8
        Me.Button1.Text = "SNMP OK"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'Cbutton2
        '
        Me.Cbutton2.BackColor = System.Drawing.Color.Transparent
        Me.Cbutton2.BackgroundImage = CType(resources.GetObject("Cbutton2.BackgroundImage"), System.Drawing.Image)
        Me.Cbutton2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Cbutton2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Cbutton2.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.Cbutton2.FlatAppearance.BorderSize = 0
        Me.Cbutton2.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.Cbutton2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.Cbutton2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cbutton2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cbutton2.Location = New System.Drawing.Point(0, 417)
        Me.Cbutton2.Name = "Cbutton2"
        Me.Cbutton2.Size = New System.Drawing.Size(69, 120)
        Me.Cbutton2.TabIndex = 7
        Me.Cbutton2.UseVisualStyleBackColor = False
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(12, 186)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(75, 23)
        Me.Button4.TabIndex = 6
        Me.Button4.Text = "blink"
        Me.Button4.UseVisualStyleBackColor = True
        Me.Button4.Visible = False
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(12, 215)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(75, 23)
        Me.Button3.TabIndex = 5
        Me.Button3.Text = "Send test"
        Me.Button3.UseVisualStyleBackColor = True
        Me.Button3.Visible = False
        '
        'Cbutton1
        '
        Me.Cbutton1.BackColor = System.Drawing.Color.Transparent
        Me.Cbutton1.BackgroundImage = CType(resources.GetObject("Cbutton1.BackgroundImage"), System.Drawing.Image)
        Me.Cbutton1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Cbutton1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Cbutton1.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.Cbutton1.FlatAppearance.BorderSize = 0
        Me.Cbutton1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.Cbutton1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.Cbutton1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cbutton1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cbutton1.Location = New System.Drawing.Point(0, 0)
        Me.Cbutton1.Name = "Cbutton1"
        Me.Cbutton1.Size = New System.Drawing.Size(69, 120)
        Me.Cbutton1.TabIndex = 1
        Me.Cbutton1.Text = "NORMAL"
        Me.Cbutton1.UseVisualStyleBackColor = False
        '
        'StatusStrip2
        '
        Me.StatusStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.ToolStripStatusLabel2})
        Me.StatusStrip2.Location = New System.Drawing.Point(0, 537)
        Me.StatusStrip2.Name = "StatusStrip2"
        Me.StatusStrip2.Size = New System.Drawing.Size(69, 22)
        Me.StatusStrip2.TabIndex = 0
        Me.StatusStrip2.Text = "snmp "
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(42, 17)
        Me.ToolStripStatusLabel1.Text = "Status:"
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(119, 15)
        Me.ToolStripStatusLabel2.Text = "ToolStripStatusLabel2"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.TabControl1.ItemSize = New System.Drawing.Size(110, 36)
        Me.TabControl1.Location = New System.Drawing.Point(3, 3)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(934, 534)
        Me.TabControl1.TabIndex = 2
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.SplitContainer2)
        Me.TabPage1.Location = New System.Drawing.Point(4, 40)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(926, 490)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "View Node"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'SplitContainer2
        '
        Me.SplitContainer2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer2.Location = New System.Drawing.Point(3, 3)
        Me.SplitContainer2.Name = "SplitContainer2"
        Me.SplitContainer2.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer2.Panel1
        '
        Me.SplitContainer2.Panel1.Controls.Add(Me.ListView1)
        '
        'SplitContainer2.Panel2
        '
        Me.SplitContainer2.Panel2.Controls.Add(Me.ListView3)
        Me.SplitContainer2.Size = New System.Drawing.Size(920, 484)
        Me.SplitContainer2.SplitterDistance = 400
        Me.SplitContainer2.TabIndex = 1
        '
        'ListView1
        '
        Me.ListView1.BackColor = System.Drawing.Color.White
        Me.ListView1.ContextMenuStrip = Me.ContextMenuStrip1
        Me.ListView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListView1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.ListView1.ForeColor = System.Drawing.Color.Blue
        Me.ListView1.GridLines = True
        ListViewGroup1.Header = "---------------DHCX---------------"
        ListViewGroup1.Name = "DHCX"
        ListViewGroup2.Header = "DC"
        ListViewGroup2.Name = "DC"
        ListViewGroup3.Header = "AC"
        ListViewGroup3.Name = "AC"
        ListViewGroup4.Header = "UAC"
        ListViewGroup4.Name = "UAC"
        ListViewGroup5.Header = "Other"
        ListViewGroup5.Name = "Other"
        Me.ListView1.Groups.AddRange(New System.Windows.Forms.ListViewGroup() {ListViewGroup1, ListViewGroup2, ListViewGroup3, ListViewGroup4, ListViewGroup5})
        Me.ListView1.HideSelection = False
        Me.ListView1.LargeImageList = Me.general_devices
        Me.ListView1.Location = New System.Drawing.Point(0, 0)
        Me.ListView1.Name = "ListView1"
        Me.ListView1.Size = New System.Drawing.Size(920, 400)
        Me.ListView1.SmallImageList = Me.general_devices
        Me.ListView1.TabIndex = 0
        Me.ListView1.UseCompatibleStateImageBehavior = False
        Me.ListView1.View = System.Windows.Forms.View.SmallIcon
        '
        'ListView3
        '
        Me.ListView3.AllowDrop = True
        Me.ListView3.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader6, Me.ColumnHeader7, Me.ColumnHeader9, Me.ColumnHeader14, Me.ColumnHeader15, Me.ColumnHeader16, Me.ColumnHeader17, Me.ColumnHeader18})
        Me.ListView3.ContextMenuStrip = Me.ContextMenuStrip3
        Me.ListView3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListView3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.ListView3.ForeColor = System.Drawing.Color.Red
        Me.ListView3.FullRowSelect = True
        Me.ListView3.GridLines = True
        Me.ListView3.HideSelection = False
        Me.ListView3.Location = New System.Drawing.Point(0, 0)
        Me.ListView3.Name = "ListView3"
        Me.ListView3.Size = New System.Drawing.Size(920, 80)
        Me.ListView3.TabIndex = 0
        Me.ListView3.UseCompatibleStateImageBehavior = False
        Me.ListView3.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "So TT"
        Me.ColumnHeader6.Width = 80
        '
        'ColumnHeader7
        '
        Me.ColumnHeader7.Text = "Tên Devices"
        Me.ColumnHeader7.Width = 140
        '
        'ColumnHeader9
        '
        Me.ColumnHeader9.Text = "IP address"
        Me.ColumnHeader9.Width = 120
        '
        'ColumnHeader14
        '
        Me.ColumnHeader14.Text = "Nội dung cảnh báo"
        Me.ColumnHeader14.Width = 560
        '
        'ColumnHeader15
        '
        Me.ColumnHeader15.Text = "ID cảnh báo"
        Me.ColumnHeader15.Width = 100
        '
        'ColumnHeader16
        '
        Me.ColumnHeader16.Text = "Thời gian bắt đầu"
        Me.ColumnHeader16.Width = 200
        '
        'ColumnHeader17
        '
        Me.ColumnHeader17.Text = "Source Alarm"
        Me.ColumnHeader17.Width = 160
        '
        'ColumnHeader18
        '
        Me.ColumnHeader18.Text = "Alarm level"
        Me.ColumnHeader18.Width = 100
        '
        'ContextMenuStrip3
        '
        Me.ContextMenuStrip3.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DeleteAlarmToolStripMenuItem})
        Me.ContextMenuStrip3.Name = "ContextMenuStrip3"
        Me.ContextMenuStrip3.Size = New System.Drawing.Size(143, 26)
        '
        'DeleteAlarmToolStripMenuItem
        '
        Me.DeleteAlarmToolStripMenuItem.Name = "DeleteAlarmToolStripMenuItem"
        Me.DeleteAlarmToolStripMenuItem.Size = New System.Drawing.Size(142, 22)
        Me.DeleteAlarmToolStripMenuItem.Text = "Delete Alarm"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.ListView2)
        Me.TabPage2.Location = New System.Drawing.Point(4, 40)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(926, 490)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = " Alarm Log "
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'ListView2
        '
        Me.ListView2.Activation = System.Windows.Forms.ItemActivation.OneClick
        Me.ListView2.Alignment = System.Windows.Forms.ListViewAlignment.Default
        Me.ListView2.BackColor = System.Drawing.SystemColors.Window
        Me.ListView2.BackgroundImageTiled = True
        Me.ListView2.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader3, Me.ColumnHeader8, Me.ColumnHeader4, Me.ColumnHeader5, Me.ColumnHeader2})
        Me.ListView2.ContextMenuStrip = Me.ContextMenuStrip2
        Me.ListView2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListView2.FullRowSelect = True
        Me.ListView2.GridLines = True
        Me.ListView2.HideSelection = False
        Me.ListView2.HoverSelection = True
        Me.ListView2.Location = New System.Drawing.Point(3, 3)
        Me.ListView2.Name = "ListView2"
        Me.ListView2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ListView2.Size = New System.Drawing.Size(920, 484)
        Me.ListView2.TabIndex = 2
        Me.ListView2.UseCompatibleStateImageBehavior = False
        Me.ListView2.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Series"
        Me.ColumnHeader1.Width = 67
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Tên Node"
        Me.ColumnHeader3.Width = 220
        '
        'ColumnHeader8
        '
        Me.ColumnHeader8.Text = "Tên cảnh báo"
        Me.ColumnHeader8.Width = 480
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "Thời gian bắt đầu"
        Me.ColumnHeader4.Width = 220
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "Thời gian kết thúc"
        Me.ColumnHeader5.Width = 220
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Xác nhận"
        Me.ColumnHeader2.Width = 90
        '
        'ContextMenuStrip2
        '
        Me.ContextMenuStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AckAlarmToolStripMenuItem, Me.ClearLogToolStripMenuItem, Me.ClearLogAllToolStripMenuItem, Me.XuấtFileToolStripMenuItem})
        Me.ContextMenuStrip2.Name = "ContextMenuStrip2"
        Me.ContextMenuStrip2.Size = New System.Drawing.Size(169, 92)
        '
        'AckAlarmToolStripMenuItem
        '
        Me.AckAlarmToolStripMenuItem.Name = "AckAlarmToolStripMenuItem"
        Me.AckAlarmToolStripMenuItem.Size = New System.Drawing.Size(168, 22)
        Me.AckAlarmToolStripMenuItem.Text = "Ack Alarm"
        '
        'ClearLogToolStripMenuItem
        '
        Me.ClearLogToolStripMenuItem.Name = "ClearLogToolStripMenuItem"
        Me.ClearLogToolStripMenuItem.Size = New System.Drawing.Size(168, 22)
        Me.ClearLogToolStripMenuItem.Text = "Clear Selected log"
        '
        'ClearLogAllToolStripMenuItem
        '
        Me.ClearLogAllToolStripMenuItem.Name = "ClearLogAllToolStripMenuItem"
        Me.ClearLogAllToolStripMenuItem.Size = New System.Drawing.Size(168, 22)
        Me.ClearLogAllToolStripMenuItem.Text = "Clear Log All"
        '
        'XuấtFileToolStripMenuItem
        '
        Me.XuấtFileToolStripMenuItem.Name = "XuấtFileToolStripMenuItem"
        Me.XuấtFileToolStripMenuItem.Size = New System.Drawing.Size(168, 22)
        Me.XuấtFileToolStripMenuItem.Text = "Export TXT File"
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.ListView4)
        Me.TabPage3.Location = New System.Drawing.Point(4, 40)
        Me.TabPage3.Margin = New System.Windows.Forms.Padding(2)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(2)
        Me.TabPage3.Size = New System.Drawing.Size(926, 490)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = " SMS log "
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'ListView4
        '
        Me.ListView4.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader10, Me.ColumnHeader11, Me.ColumnHeader12, Me.ColumnHeader13})
        Me.ListView4.GridLines = True
        Me.ListView4.HideSelection = False
        Me.ListView4.Location = New System.Drawing.Point(2, 2)
        Me.ListView4.Name = "ListView4"
        Me.ListView4.Size = New System.Drawing.Size(922, 399)
        Me.ListView4.TabIndex = 2
        Me.ListView4.UseCompatibleStateImageBehavior = False
        Me.ListView4.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader10
        '
        Me.ColumnHeader10.Text = "Số TT"
        Me.ColumnHeader10.Width = 59
        '
        'ColumnHeader11
        '
        Me.ColumnHeader11.Text = "Thời gian gửi"
        Me.ColumnHeader11.Width = 146
        '
        'ColumnHeader12
        '
        Me.ColumnHeader12.Text = "Số ĐT"
        Me.ColumnHeader12.Width = 143
        '
        'ColumnHeader13
        '
        Me.ColumnHeader13.Text = "Trạng thái"
        Me.ColumnHeader13.Width = 336
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripSplitButton1})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 537)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(979, 22)
        Me.StatusStrip1.TabIndex = 0
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripSplitButton1
        '
        Me.ToolStripSplitButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripSplitButton1.Image = CType(resources.GetObject("ToolStripSplitButton1.Image"), System.Drawing.Image)
        Me.ToolStripSplitButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripSplitButton1.Name = "ToolStripSplitButton1"
        Me.ToolStripSplitButton1.Size = New System.Drawing.Size(32, 20)
        Me.ToolStripSplitButton1.Text = "ToolStripSplitButton1"
        '
        'SMSPort
        '
        '
        'SmsTimer
        '
        Me.SmsTimer.Enabled = True
        Me.SmsTimer.Interval = 5000
        '
        'SaveFileDialog1
        '
        '
        'ContextMenuStrip4
        '
        Me.ContextMenuStrip4.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DisableAlarmToolStripMenuItem, Me.EnableAlarmToolStripMenuItem})
        Me.ContextMenuStrip4.Name = "ContextMenuStrip4"
        Me.ContextMenuStrip4.Size = New System.Drawing.Size(148, 48)
        '
        'DisableAlarmToolStripMenuItem
        '
        Me.DisableAlarmToolStripMenuItem.Name = "DisableAlarmToolStripMenuItem"
        Me.DisableAlarmToolStripMenuItem.Size = New System.Drawing.Size(147, 22)
        Me.DisableAlarmToolStripMenuItem.Text = "Disable Alarm"
        '
        'EnableAlarmToolStripMenuItem
        '
        Me.EnableAlarmToolStripMenuItem.Name = "EnableAlarmToolStripMenuItem"
        Me.EnableAlarmToolStripMenuItem.Size = New System.Drawing.Size(147, 22)
        Me.EnableAlarmToolStripMenuItem.Text = "Enable Alarm"
        '
        'Main
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.MintCream
        Me.BackgroundImage = My.Resources.Resources.speaker_mute
        Me.ClientSize = New System.Drawing.Size(1052, 589)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Main"
        Me.Text = "ALARMPro V2.0"
        Me.TransparencyKey = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.PanelMenuStrip.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.PerformLayout()
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.Panel2.PerformLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.StatusStrip2.ResumeLayout(False)
        Me.StatusStrip2.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.SplitContainer2.Panel1.ResumeLayout(False)
        Me.SplitContainer2.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer2.ResumeLayout(False)
        Me.ContextMenuStrip3.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.ContextMenuStrip2.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ContextMenuStrip4.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents MenuToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SettingToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HuongDanSuDungToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents AboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents general_devices As System.Windows.Forms.ImageList
    Friend WithEvents InformationToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AddNumberToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PanelMenuStrip As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents XemThôngTinToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AddSốĐTToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents XemCảnhBáoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImageList2 As System.Windows.Forms.ImageList
    Friend WithEvents NotifyIcon1 As System.Windows.Forms.NotifyIcon
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents ConfigurationsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NodeManagerToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OparatorManagerToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PriorityAlarmTableToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AlarmDefiniToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents StatusStrip2 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripSplitButton1 As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents ListView1 As System.Windows.Forms.ListView
    Friend WithEvents dc_device As System.Windows.Forms.ImageList
    Friend WithEvents genset_device As System.Windows.Forms.ImageList
    Friend WithEvents Cbutton1 As SMSPro.Cbutton
    Friend WithEvents SerialPort1 As System.IO.Ports.SerialPort
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Cbutton2 As SMSPro.Cbutton
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents ListView4 As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader10 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader11 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader12 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader13 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ListView2 As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader8 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ContextMenuStrip2 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ClearLogToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SMSPort As System.IO.Ports.SerialPort
    Friend WithEvents SmsTimer As System.Windows.Forms.Timer
    Friend WithEvents ClearLogAllToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents XuấtFileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents AckAlarmToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SplitContainer2 As System.Windows.Forms.SplitContainer
    Friend WithEvents ListView3 As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader7 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader9 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader14 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader15 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader16 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader17 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader18 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ContextMenuStrip3 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents DeleteAlarmToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextMenuStrip4 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents DisableAlarmToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EnableAlarmToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SắXếpTheoZoneToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents KiểuHiểnThịToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LargeIconToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SmalIconToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ListToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents CToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LedIconTypeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CubeIconTypeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

End Class
End Namespace
