Partial Class frmMainForm
    Inherits System.Windows.Forms.Form

    'NOTA: il resto della procedura è necessario per Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMainForm))
        Me.StatusStrip2 = New System.Windows.Forms.StatusStrip()
        Me.lblTime = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel6 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.SplitContainer1_Main = New System.Windows.Forms.SplitContainer()
        Me.cmdDisConnect = New System.Windows.Forms.Button()
        Me.cmdConnect = New System.Windows.Forms.Button()
        Me.txtPassword = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtUser = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtHost = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.SplitContainer2_Sub = New System.Windows.Forms.SplitContainer()
        Me.GroupBoxInfo = New System.Windows.Forms.GroupBox()
        Me.txtIdentity = New System.Windows.Forms.TextBox()
        Me.txtInternet_Interface = New System.Windows.Forms.TextBox()
        Me.ProgressBarCPU = New System.Windows.Forms.ProgressBar()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.txtCpu = New System.Windows.Forms.TextBox()
        Me.cmdInternetRead = New System.Windows.Forms.Button()
        Me.ProgressBarFreeMemory = New System.Windows.Forms.ProgressBar()
        Me.cmdIdentityRead = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cmdNetworkRead = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtInternet_Gate = New System.Windows.Forms.TextBox()
        Me.txtInternal_IP = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.cmdIdentitySave = New System.Windows.Forms.Button()
        Me.txtInternet_Mask = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.txtDhcpStart = New System.Windows.Forms.TextBox()
        Me.txtInternet_IP = New System.Windows.Forms.TextBox()
        Me.txtDhcpStop = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.cmdNetworkSave = New System.Windows.Forms.Button()
        Me.txtVersion = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtUpTime = New System.Windows.Forms.TextBox()
        Me.txtBoardName = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtFreeMemory = New System.Windows.Forms.TextBox()
        Me.txtArchitecture = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtTotalMemory = New System.Windows.Forms.TextBox()
        Me.txtTotalHDD = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtFreeHDD = New System.Windows.Forms.TextBox()
        Me.txtCpuFrequency = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtCpuLoad = New System.Windows.Forms.TextBox()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.Email_User_tab = New System.Windows.Forms.TabPage()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.lblZaldatiaUser_ID = New System.Windows.Forms.Label()
        Me.lblZaldatiaUser_LastLogin = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.cmdZaldatiaUser_Read = New System.Windows.Forms.Button()
        Me.cmdZaldatiaUser_Fix = New System.Windows.Forms.Button()
        Me.txtZaldatiaUser_Password = New System.Windows.Forms.TextBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label_ZaldatiaUser_Name = New System.Windows.Forms.Label()
        Me.txtZaldatiaUser_Group = New System.Windows.Forms.TextBox()
        Me.txtZaldatiaUser_Name = New System.Windows.Forms.TextBox()
        Me.Label_ZaldatiaUser_Group = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.cmdSmtpTest = New System.Windows.Forms.Button()
        Me.lblSmtpLastAddress = New System.Windows.Forms.Label()
        Me.lblSmtpLastStatus = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.cmdEmail_Read = New System.Windows.Forms.Button()
        Me.cmdEmail_Save = New System.Windows.Forms.Button()
        Me.txtSmtpServer = New System.Windows.Forms.TextBox()
        Me.txtSmtpPassword = New System.Windows.Forms.TextBox()
        Me.Label_Smtp_Server = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.txtSmtpUser = New System.Windows.Forms.TextBox()
        Me.txtSmtpPort = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.TabPageScriptsAndScheduler = New System.Windows.Forms.TabPage()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.PanelScripts = New System.Windows.Forms.Panel()
        Me.lstScripts = New System.Windows.Forms.ListView()
        Me.Scripts_ID_c = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Scripts_Name = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Scripts_Owner = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Scripts_Policy = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Scripts_Dont_Require_Permission = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Scripts_RunCount = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Scripts_Source = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.StatusStrip3 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel7 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel10 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel11 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel12 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel13 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip()
        Me.Label_Scripts = New System.Windows.Forms.ToolStripLabel()
        Me.cmdScripts_Refresh = New System.Windows.Forms.ToolStripButton()
        Me.cmdMikrotik_Add = New System.Windows.Forms.ToolStripButton()
        Me.cmdMikrotik_Delete = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmdScripts_Fix = New System.Windows.Forms.ToolStripButton()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lstScheduler = New System.Windows.Forms.ListView()
        Me.Scheduler_ID = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Scheduler_Name = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Scheduler__StartDate = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Scheduler_StartTime = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Scheduler_Interval = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Scheduler_OnEvent = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Scheduler_RunCount = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.StatusStrip4 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel4 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel5 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel8 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel9 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel14 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStrip3 = New System.Windows.Forms.ToolStrip()
        Me.Label_Scheduler = New System.Windows.Forms.ToolStripLabel()
        Me.cmdScheduler_Refresh = New System.Windows.Forms.ToolStripButton()
        Me.cmdScheduler_Add = New System.Windows.Forms.ToolStripButton()
        Me.cmdScheduler_Delete = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmdScheduler_Fix = New System.Windows.Forms.ToolStripButton()
        Me.TabPageIpServiceAndServicePorts = New System.Windows.Forms.TabPage()
        Me.SplitContainerIpServicesAndServicePorts = New System.Windows.Forms.SplitContainer()
        Me.PanelIpServices = New System.Windows.Forms.Panel()
        Me.lstIPServices = New System.Windows.Forms.ListView()
        Me.ID_c = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.IpService_Name_c = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.IpService_Port = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.IpService_Available = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.IpService_Disabled = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.rcListIpService = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.EnableToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DisableToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ModifyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SetAddressToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.Label_IpServices = New System.Windows.Forms.ToolStripLabel()
        Me.cmdIpServices_Refresh = New System.Windows.Forms.ToolStripButton()
        Me.cmdIpServices_Enable = New System.Windows.Forms.ToolStripButton()
        Me.cmdIpServices_Disable = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmdIpServices_Fix = New System.Windows.Forms.ToolStripButton()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblIpServices_Count = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblIpServices_Status = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.ListView1 = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader5 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ToolStrip4 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton4 = New System.Windows.Forms.ToolStripButton()
        Me.StatusStrip5 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel15 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel16 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel17 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel18 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel19 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TimerTime = New System.Windows.Forms.Timer(Me.components)
        Me.TimerResources = New System.Windows.Forms.Timer(Me.components)
        Me.TimerIsOnline = New System.Windows.Forms.Timer(Me.components)
        Me.StatusStrip2.SuspendLayout()
        CType(Me.SplitContainer1_Main, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1_Main.Panel1.SuspendLayout()
        Me.SplitContainer1_Main.Panel2.SuspendLayout()
        Me.SplitContainer1_Main.SuspendLayout()
        CType(Me.SplitContainer2_Sub, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer2_Sub.Panel1.SuspendLayout()
        Me.SplitContainer2_Sub.Panel2.SuspendLayout()
        Me.SplitContainer2_Sub.SuspendLayout()
        Me.GroupBoxInfo.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.Email_User_tab.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.TabPageScriptsAndScheduler.SuspendLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.PanelScripts.SuspendLayout()
        Me.StatusStrip3.SuspendLayout()
        Me.ToolStrip2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.StatusStrip4.SuspendLayout()
        Me.ToolStrip3.SuspendLayout()
        Me.TabPageIpServiceAndServicePorts.SuspendLayout()
        CType(Me.SplitContainerIpServicesAndServicePorts, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerIpServicesAndServicePorts.Panel1.SuspendLayout()
        Me.SplitContainerIpServicesAndServicePorts.Panel2.SuspendLayout()
        Me.SplitContainerIpServicesAndServicePorts.SuspendLayout()
        Me.PanelIpServices.SuspendLayout()
        Me.rcListIpService.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.ToolStrip4.SuspendLayout()
        Me.StatusStrip5.SuspendLayout()
        Me.SuspendLayout()
        '
        'StatusStrip2
        '
        Me.StatusStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblTime, Me.ToolStripStatusLabel6})
        Me.StatusStrip2.Location = New System.Drawing.Point(0, 673)
        Me.StatusStrip2.Name = "StatusStrip2"
        Me.StatusStrip2.Size = New System.Drawing.Size(956, 22)
        Me.StatusStrip2.TabIndex = 2
        Me.StatusStrip2.Text = "StatusStrip2"
        '
        'lblTime
        '
        Me.lblTime.Name = "lblTime"
        Me.lblTime.Size = New System.Drawing.Size(110, 17)
        Me.lblTime.Text = "0000-00-00 00:00:00"
        '
        'ToolStripStatusLabel6
        '
        Me.ToolStripStatusLabel6.Name = "ToolStripStatusLabel6"
        Me.ToolStripStatusLabel6.Size = New System.Drawing.Size(10, 17)
        Me.ToolStripStatusLabel6.Text = "|"
        '
        'SplitContainer1_Main
        '
        Me.SplitContainer1_Main.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1_Main.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainer1_Main.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1_Main.Name = "SplitContainer1_Main"
        Me.SplitContainer1_Main.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1_Main.Panel1
        '
        Me.SplitContainer1_Main.Panel1.Controls.Add(Me.cmdDisConnect)
        Me.SplitContainer1_Main.Panel1.Controls.Add(Me.cmdConnect)
        Me.SplitContainer1_Main.Panel1.Controls.Add(Me.txtPassword)
        Me.SplitContainer1_Main.Panel1.Controls.Add(Me.Label3)
        Me.SplitContainer1_Main.Panel1.Controls.Add(Me.txtUser)
        Me.SplitContainer1_Main.Panel1.Controls.Add(Me.Label2)
        Me.SplitContainer1_Main.Panel1.Controls.Add(Me.txtHost)
        Me.SplitContainer1_Main.Panel1.Controls.Add(Me.Label1)
        '
        'SplitContainer1_Main.Panel2
        '
        Me.SplitContainer1_Main.Panel2.Controls.Add(Me.SplitContainer2_Sub)
        Me.SplitContainer1_Main.Size = New System.Drawing.Size(956, 673)
        Me.SplitContainer1_Main.SplitterDistance = 45
        Me.SplitContainer1_Main.TabIndex = 3
        '
        'cmdDisConnect
        '
        Me.cmdDisConnect.Enabled = False
        Me.cmdDisConnect.Location = New System.Drawing.Point(521, 10)
        Me.cmdDisConnect.Name = "cmdDisConnect"
        Me.cmdDisConnect.Size = New System.Drawing.Size(75, 23)
        Me.cmdDisConnect.TabIndex = 15
        Me.cmdDisConnect.Text = "Disconnect"
        Me.cmdDisConnect.UseVisualStyleBackColor = True
        '
        'cmdConnect
        '
        Me.cmdConnect.Location = New System.Drawing.Point(440, 10)
        Me.cmdConnect.Name = "cmdConnect"
        Me.cmdConnect.Size = New System.Drawing.Size(75, 23)
        Me.cmdConnect.TabIndex = 14
        Me.cmdConnect.Text = "Connect"
        Me.cmdConnect.UseVisualStyleBackColor = True
        '
        'txtPassword
        '
        Me.txtPassword.Location = New System.Drawing.Point(332, 12)
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPassword.Size = New System.Drawing.Size(100, 20)
        Me.txtPassword.TabIndex = 13
        Me.txtPassword.Text = " "
        Me.txtPassword.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(296, 15)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(30, 13)
        Me.Label3.TabIndex = 12
        Me.Label3.Text = "Pass"
        '
        'txtUser
        '
        Me.txtUser.Location = New System.Drawing.Point(190, 12)
        Me.txtUser.Name = "txtUser"
        Me.txtUser.Size = New System.Drawing.Size(100, 20)
        Me.txtUser.TabIndex = 11
        Me.txtUser.Text = "admin"
        Me.txtUser.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(155, 15)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(29, 13)
        Me.Label2.TabIndex = 10
        Me.Label2.Text = "User"
        '
        'txtHost
        '
        Me.txtHost.Location = New System.Drawing.Point(49, 12)
        Me.txtHost.Name = "txtHost"
        Me.txtHost.Size = New System.Drawing.Size(100, 20)
        Me.txtHost.TabIndex = 9
        Me.txtHost.Text = "192.168.88.1"
        Me.txtHost.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(14, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(29, 13)
        Me.Label1.TabIndex = 8
        Me.Label1.Text = "Host"
        '
        'SplitContainer2_Sub
        '
        Me.SplitContainer2_Sub.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer2_Sub.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainer2_Sub.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer2_Sub.Name = "SplitContainer2_Sub"
        '
        'SplitContainer2_Sub.Panel1
        '
        Me.SplitContainer2_Sub.Panel1.Controls.Add(Me.GroupBoxInfo)
        '
        'SplitContainer2_Sub.Panel2
        '
        Me.SplitContainer2_Sub.Panel2.Controls.Add(Me.TabControl1)
        Me.SplitContainer2_Sub.Size = New System.Drawing.Size(956, 624)
        Me.SplitContainer2_Sub.SplitterDistance = 282
        Me.SplitContainer2_Sub.TabIndex = 0
        '
        'GroupBoxInfo
        '
        Me.GroupBoxInfo.Controls.Add(Me.txtIdentity)
        Me.GroupBoxInfo.Controls.Add(Me.txtInternet_Interface)
        Me.GroupBoxInfo.Controls.Add(Me.ProgressBarCPU)
        Me.GroupBoxInfo.Controls.Add(Me.Label27)
        Me.GroupBoxInfo.Controls.Add(Me.txtCpu)
        Me.GroupBoxInfo.Controls.Add(Me.cmdInternetRead)
        Me.GroupBoxInfo.Controls.Add(Me.ProgressBarFreeMemory)
        Me.GroupBoxInfo.Controls.Add(Me.cmdIdentityRead)
        Me.GroupBoxInfo.Controls.Add(Me.Label4)
        Me.GroupBoxInfo.Controls.Add(Me.cmdNetworkRead)
        Me.GroupBoxInfo.Controls.Add(Me.Label5)
        Me.GroupBoxInfo.Controls.Add(Me.txtInternet_Gate)
        Me.GroupBoxInfo.Controls.Add(Me.txtInternal_IP)
        Me.GroupBoxInfo.Controls.Add(Me.Label20)
        Me.GroupBoxInfo.Controls.Add(Me.cmdIdentitySave)
        Me.GroupBoxInfo.Controls.Add(Me.txtInternet_Mask)
        Me.GroupBoxInfo.Controls.Add(Me.Label6)
        Me.GroupBoxInfo.Controls.Add(Me.Label19)
        Me.GroupBoxInfo.Controls.Add(Me.txtDhcpStart)
        Me.GroupBoxInfo.Controls.Add(Me.txtInternet_IP)
        Me.GroupBoxInfo.Controls.Add(Me.txtDhcpStop)
        Me.GroupBoxInfo.Controls.Add(Me.Label13)
        Me.GroupBoxInfo.Controls.Add(Me.cmdNetworkSave)
        Me.GroupBoxInfo.Controls.Add(Me.txtVersion)
        Me.GroupBoxInfo.Controls.Add(Me.Label7)
        Me.GroupBoxInfo.Controls.Add(Me.Label14)
        Me.GroupBoxInfo.Controls.Add(Me.txtUpTime)
        Me.GroupBoxInfo.Controls.Add(Me.txtBoardName)
        Me.GroupBoxInfo.Controls.Add(Me.Label8)
        Me.GroupBoxInfo.Controls.Add(Me.Label15)
        Me.GroupBoxInfo.Controls.Add(Me.txtFreeMemory)
        Me.GroupBoxInfo.Controls.Add(Me.txtArchitecture)
        Me.GroupBoxInfo.Controls.Add(Me.Label9)
        Me.GroupBoxInfo.Controls.Add(Me.Label16)
        Me.GroupBoxInfo.Controls.Add(Me.txtTotalMemory)
        Me.GroupBoxInfo.Controls.Add(Me.txtTotalHDD)
        Me.GroupBoxInfo.Controls.Add(Me.Label12)
        Me.GroupBoxInfo.Controls.Add(Me.Label17)
        Me.GroupBoxInfo.Controls.Add(Me.Label11)
        Me.GroupBoxInfo.Controls.Add(Me.txtFreeHDD)
        Me.GroupBoxInfo.Controls.Add(Me.txtCpuFrequency)
        Me.GroupBoxInfo.Controls.Add(Me.Label18)
        Me.GroupBoxInfo.Controls.Add(Me.Label10)
        Me.GroupBoxInfo.Controls.Add(Me.txtCpuLoad)
        Me.GroupBoxInfo.Location = New System.Drawing.Point(6, 5)
        Me.GroupBoxInfo.Name = "GroupBoxInfo"
        Me.GroupBoxInfo.Size = New System.Drawing.Size(266, 609)
        Me.GroupBoxInfo.TabIndex = 44
        Me.GroupBoxInfo.TabStop = False
        '
        'txtIdentity
        '
        Me.txtIdentity.Location = New System.Drawing.Point(98, 17)
        Me.txtIdentity.Name = "txtIdentity"
        Me.txtIdentity.Size = New System.Drawing.Size(157, 20)
        Me.txtIdentity.TabIndex = 1
        Me.txtIdentity.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtInternet_Interface
        '
        Me.txtInternet_Interface.Location = New System.Drawing.Point(98, 168)
        Me.txtInternet_Interface.Name = "txtInternet_Interface"
        Me.txtInternet_Interface.Size = New System.Drawing.Size(157, 20)
        Me.txtInternet_Interface.TabIndex = 43
        Me.txtInternet_Interface.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ProgressBarCPU
        '
        Me.ProgressBarCPU.Location = New System.Drawing.Point(98, 464)
        Me.ProgressBarCPU.Name = "ProgressBarCPU"
        Me.ProgressBarCPU.Size = New System.Drawing.Size(157, 5)
        Me.ProgressBarCPU.TabIndex = 38
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(11, 171)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(88, 13)
        Me.Label27.TabIndex = 42
        Me.Label27.Text = "Internet Interface"
        '
        'txtCpu
        '
        Me.txtCpu.Location = New System.Drawing.Point(98, 393)
        Me.txtCpu.Name = "txtCpu"
        Me.txtCpu.Size = New System.Drawing.Size(157, 20)
        Me.txtCpu.TabIndex = 16
        '
        'cmdInternetRead
        '
        Me.cmdInternetRead.Location = New System.Drawing.Point(238, 90)
        Me.cmdInternetRead.Name = "cmdInternetRead"
        Me.cmdInternetRead.Size = New System.Drawing.Size(17, 20)
        Me.cmdInternetRead.TabIndex = 41
        Me.cmdInternetRead.Text = "R"
        Me.cmdInternetRead.UseVisualStyleBackColor = True
        '
        'ProgressBarFreeMemory
        '
        Me.ProgressBarFreeMemory.Location = New System.Drawing.Point(98, 356)
        Me.ProgressBarFreeMemory.Name = "ProgressBarFreeMemory"
        Me.ProgressBarFreeMemory.Size = New System.Drawing.Size(157, 5)
        Me.ProgressBarFreeMemory.TabIndex = 37
        '
        'cmdIdentityRead
        '
        Me.cmdIdentityRead.Location = New System.Drawing.Point(98, 43)
        Me.cmdIdentityRead.Name = "cmdIdentityRead"
        Me.cmdIdentityRead.Size = New System.Drawing.Size(71, 23)
        Me.cmdIdentityRead.TabIndex = 40
        Me.cmdIdentityRead.Text = "Read"
        Me.cmdIdentityRead.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(11, 20)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(41, 13)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Identity"
        '
        'cmdNetworkRead
        '
        Me.cmdNetworkRead.Location = New System.Drawing.Point(98, 264)
        Me.cmdNetworkRead.Name = "cmdNetworkRead"
        Me.cmdNetworkRead.Size = New System.Drawing.Size(71, 23)
        Me.cmdNetworkRead.TabIndex = 39
        Me.cmdNetworkRead.Text = "Read"
        Me.cmdNetworkRead.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(11, 215)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(55, 13)
        Me.Label5.TabIndex = 2
        Me.Label5.Text = "Internal IP"
        '
        'txtInternet_Gate
        '
        Me.txtInternet_Gate.Location = New System.Drawing.Point(98, 142)
        Me.txtInternet_Gate.Name = "txtInternet_Gate"
        Me.txtInternet_Gate.Size = New System.Drawing.Size(157, 20)
        Me.txtInternet_Gate.TabIndex = 36
        Me.txtInternet_Gate.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtInternal_IP
        '
        Me.txtInternal_IP.Location = New System.Drawing.Point(98, 212)
        Me.txtInternal_IP.Name = "txtInternal_IP"
        Me.txtInternal_IP.Size = New System.Drawing.Size(157, 20)
        Me.txtInternal_IP.TabIndex = 3
        Me.txtInternal_IP.Text = "172.16.146.1"
        Me.txtInternal_IP.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(11, 145)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(69, 13)
        Me.Label20.TabIndex = 35
        Me.Label20.Text = "Internet Gate"
        '
        'cmdIdentitySave
        '
        Me.cmdIdentitySave.Location = New System.Drawing.Point(184, 43)
        Me.cmdIdentitySave.Name = "cmdIdentitySave"
        Me.cmdIdentitySave.Size = New System.Drawing.Size(71, 23)
        Me.cmdIdentitySave.TabIndex = 4
        Me.cmdIdentitySave.Text = "Save"
        Me.cmdIdentitySave.UseVisualStyleBackColor = True
        '
        'txtInternet_Mask
        '
        Me.txtInternet_Mask.Location = New System.Drawing.Point(98, 116)
        Me.txtInternet_Mask.Name = "txtInternet_Mask"
        Me.txtInternet_Mask.Size = New System.Drawing.Size(157, 20)
        Me.txtInternet_Mask.TabIndex = 34
        Me.txtInternet_Mask.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(11, 241)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(81, 13)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "DHCP From/To"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(11, 119)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(72, 13)
        Me.Label19.TabIndex = 33
        Me.Label19.Text = "Internet Mask"
        '
        'txtDhcpStart
        '
        Me.txtDhcpStart.Location = New System.Drawing.Point(98, 238)
        Me.txtDhcpStart.Name = "txtDhcpStart"
        Me.txtDhcpStart.Size = New System.Drawing.Size(71, 20)
        Me.txtDhcpStart.TabIndex = 6
        Me.txtDhcpStart.Text = "100"
        Me.txtDhcpStart.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtInternet_IP
        '
        Me.txtInternet_IP.Location = New System.Drawing.Point(98, 90)
        Me.txtInternet_IP.Name = "txtInternet_IP"
        Me.txtInternet_IP.Size = New System.Drawing.Size(134, 20)
        Me.txtInternet_IP.TabIndex = 32
        Me.txtInternet_IP.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtDhcpStop
        '
        Me.txtDhcpStop.Location = New System.Drawing.Point(184, 238)
        Me.txtDhcpStop.Name = "txtDhcpStop"
        Me.txtDhcpStop.Size = New System.Drawing.Size(71, 20)
        Me.txtDhcpStop.TabIndex = 7
        Me.txtDhcpStop.Text = "200"
        Me.txtDhcpStop.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(11, 93)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(56, 13)
        Me.Label13.TabIndex = 31
        Me.Label13.Text = "Internet IP"
        '
        'cmdNetworkSave
        '
        Me.cmdNetworkSave.Location = New System.Drawing.Point(184, 264)
        Me.cmdNetworkSave.Name = "cmdNetworkSave"
        Me.cmdNetworkSave.Size = New System.Drawing.Size(71, 23)
        Me.cmdNetworkSave.TabIndex = 8
        Me.cmdNetworkSave.Text = "Save"
        Me.cmdNetworkSave.UseVisualStyleBackColor = True
        '
        'txtVersion
        '
        Me.txtVersion.Location = New System.Drawing.Point(98, 579)
        Me.txtVersion.Name = "txtVersion"
        Me.txtVersion.Size = New System.Drawing.Size(157, 20)
        Me.txtVersion.TabIndex = 30
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(11, 314)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(40, 13)
        Me.Label7.TabIndex = 9
        Me.Label7.Text = "Uptime"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(11, 582)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(42, 13)
        Me.Label14.TabIndex = 29
        Me.Label14.Text = "Version"
        '
        'txtUpTime
        '
        Me.txtUpTime.Location = New System.Drawing.Point(98, 311)
        Me.txtUpTime.Name = "txtUpTime"
        Me.txtUpTime.Size = New System.Drawing.Size(157, 20)
        Me.txtUpTime.TabIndex = 10
        '
        'txtBoardName
        '
        Me.txtBoardName.Location = New System.Drawing.Point(98, 553)
        Me.txtBoardName.Name = "txtBoardName"
        Me.txtBoardName.Size = New System.Drawing.Size(157, 20)
        Me.txtBoardName.TabIndex = 28
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(11, 340)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(68, 13)
        Me.Label8.TabIndex = 11
        Me.Label8.Text = "Free Memory"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(11, 556)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(66, 13)
        Me.Label15.TabIndex = 27
        Me.Label15.Text = "Board Name"
        '
        'txtFreeMemory
        '
        Me.txtFreeMemory.Location = New System.Drawing.Point(98, 337)
        Me.txtFreeMemory.Name = "txtFreeMemory"
        Me.txtFreeMemory.Size = New System.Drawing.Size(157, 20)
        Me.txtFreeMemory.TabIndex = 12
        '
        'txtArchitecture
        '
        Me.txtArchitecture.Location = New System.Drawing.Point(98, 527)
        Me.txtArchitecture.Name = "txtArchitecture"
        Me.txtArchitecture.Size = New System.Drawing.Size(157, 20)
        Me.txtArchitecture.TabIndex = 26
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(11, 370)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(71, 13)
        Me.Label9.TabIndex = 13
        Me.Label9.Text = "Total Memory"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(11, 530)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(64, 13)
        Me.Label16.TabIndex = 25
        Me.Label16.Text = "Architecture"
        '
        'txtTotalMemory
        '
        Me.txtTotalMemory.Location = New System.Drawing.Point(98, 367)
        Me.txtTotalMemory.Name = "txtTotalMemory"
        Me.txtTotalMemory.Size = New System.Drawing.Size(157, 20)
        Me.txtTotalMemory.TabIndex = 14
        '
        'txtTotalHDD
        '
        Me.txtTotalHDD.Location = New System.Drawing.Point(98, 501)
        Me.txtTotalHDD.Name = "txtTotalHDD"
        Me.txtTotalHDD.Size = New System.Drawing.Size(157, 20)
        Me.txtTotalHDD.TabIndex = 24
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(11, 396)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(29, 13)
        Me.Label12.TabIndex = 15
        Me.Label12.Text = "CPU"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(11, 504)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(58, 13)
        Me.Label17.TabIndex = 23
        Me.Label17.Text = "Total HDD"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(11, 422)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(82, 13)
        Me.Label11.TabIndex = 17
        Me.Label11.Text = "CPU Frequency"
        '
        'txtFreeHDD
        '
        Me.txtFreeHDD.Location = New System.Drawing.Point(98, 475)
        Me.txtFreeHDD.Name = "txtFreeHDD"
        Me.txtFreeHDD.Size = New System.Drawing.Size(157, 20)
        Me.txtFreeHDD.TabIndex = 22
        '
        'txtCpuFrequency
        '
        Me.txtCpuFrequency.Location = New System.Drawing.Point(98, 419)
        Me.txtCpuFrequency.Name = "txtCpuFrequency"
        Me.txtCpuFrequency.Size = New System.Drawing.Size(157, 20)
        Me.txtCpuFrequency.TabIndex = 18
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(11, 478)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(55, 13)
        Me.Label18.TabIndex = 21
        Me.Label18.Text = "Free HDD"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(11, 448)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(56, 13)
        Me.Label10.TabIndex = 19
        Me.Label10.Text = "CPU Load"
        '
        'txtCpuLoad
        '
        Me.txtCpuLoad.Location = New System.Drawing.Point(98, 445)
        Me.txtCpuLoad.Name = "txtCpuLoad"
        Me.txtCpuLoad.Size = New System.Drawing.Size(157, 20)
        Me.txtCpuLoad.TabIndex = 20
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.Email_User_tab)
        Me.TabControl1.Controls.Add(Me.TabPageScriptsAndScheduler)
        Me.TabControl1.Controls.Add(Me.TabPageIpServiceAndServicePorts)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(670, 624)
        Me.TabControl1.TabIndex = 3
        '
        'Email_User_tab
        '
        Me.Email_User_tab.Controls.Add(Me.GroupBox2)
        Me.Email_User_tab.Controls.Add(Me.GroupBox1)
        Me.Email_User_tab.Location = New System.Drawing.Point(4, 22)
        Me.Email_User_tab.Name = "Email_User_tab"
        Me.Email_User_tab.Size = New System.Drawing.Size(662, 598)
        Me.Email_User_tab.TabIndex = 2
        Me.Email_User_tab.Text = "Email / User"
        Me.Email_User_tab.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.lblZaldatiaUser_ID)
        Me.GroupBox2.Controls.Add(Me.lblZaldatiaUser_LastLogin)
        Me.GroupBox2.Controls.Add(Me.Label28)
        Me.GroupBox2.Controls.Add(Me.cmdZaldatiaUser_Read)
        Me.GroupBox2.Controls.Add(Me.cmdZaldatiaUser_Fix)
        Me.GroupBox2.Controls.Add(Me.txtZaldatiaUser_Password)
        Me.GroupBox2.Controls.Add(Me.Label32)
        Me.GroupBox2.Controls.Add(Me.Label_ZaldatiaUser_Name)
        Me.GroupBox2.Controls.Add(Me.txtZaldatiaUser_Group)
        Me.GroupBox2.Controls.Add(Me.txtZaldatiaUser_Name)
        Me.GroupBox2.Controls.Add(Me.Label_ZaldatiaUser_Group)
        Me.GroupBox2.Location = New System.Drawing.Point(306, 11)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(259, 160)
        Me.GroupBox2.TabIndex = 9
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Zaldatia User"
        '
        'lblZaldatiaUser_ID
        '
        Me.lblZaldatiaUser_ID.AutoSize = True
        Me.lblZaldatiaUser_ID.Location = New System.Drawing.Point(17, 105)
        Me.lblZaldatiaUser_ID.Name = "lblZaldatiaUser_ID"
        Me.lblZaldatiaUser_ID.Size = New System.Drawing.Size(27, 13)
        Me.lblZaldatiaUser_ID.TabIndex = 59
        Me.lblZaldatiaUser_ID.Text = "N/A"
        '
        'lblZaldatiaUser_LastLogin
        '
        Me.lblZaldatiaUser_LastLogin.AutoSize = True
        Me.lblZaldatiaUser_LastLogin.Location = New System.Drawing.Point(79, 132)
        Me.lblZaldatiaUser_LastLogin.Name = "lblZaldatiaUser_LastLogin"
        Me.lblZaldatiaUser_LastLogin.Size = New System.Drawing.Size(27, 13)
        Me.lblZaldatiaUser_LastLogin.TabIndex = 58
        Me.lblZaldatiaUser_LastLogin.Text = "N/A"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(17, 132)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(56, 13)
        Me.Label28.TabIndex = 57
        Me.Label28.Text = "Last-Login"
        '
        'cmdZaldatiaUser_Read
        '
        Me.cmdZaldatiaUser_Read.Location = New System.Drawing.Point(76, 100)
        Me.cmdZaldatiaUser_Read.Name = "cmdZaldatiaUser_Read"
        Me.cmdZaldatiaUser_Read.Size = New System.Drawing.Size(71, 23)
        Me.cmdZaldatiaUser_Read.TabIndex = 56
        Me.cmdZaldatiaUser_Read.Text = "Read"
        Me.cmdZaldatiaUser_Read.UseVisualStyleBackColor = True
        '
        'cmdZaldatiaUser_Fix
        '
        Me.cmdZaldatiaUser_Fix.Location = New System.Drawing.Point(169, 100)
        Me.cmdZaldatiaUser_Fix.Name = "cmdZaldatiaUser_Fix"
        Me.cmdZaldatiaUser_Fix.Size = New System.Drawing.Size(71, 23)
        Me.cmdZaldatiaUser_Fix.TabIndex = 55
        Me.cmdZaldatiaUser_Fix.Text = "Fix"
        Me.cmdZaldatiaUser_Fix.UseVisualStyleBackColor = True
        '
        'txtZaldatiaUser_Password
        '
        Me.txtZaldatiaUser_Password.Location = New System.Drawing.Point(76, 74)
        Me.txtZaldatiaUser_Password.Name = "txtZaldatiaUser_Password"
        Me.txtZaldatiaUser_Password.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtZaldatiaUser_Password.ReadOnly = True
        Me.txtZaldatiaUser_Password.Size = New System.Drawing.Size(164, 20)
        Me.txtZaldatiaUser_Password.TabIndex = 54
        Me.txtZaldatiaUser_Password.Text = "<PASSWORD_PLACEHOLDER>"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(17, 78)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(53, 13)
        Me.Label32.TabIndex = 53
        Me.Label32.Text = "Password"
        '
        'Label_ZaldatiaUser_Name
        '
        Me.Label_ZaldatiaUser_Name.AutoSize = True
        Me.Label_ZaldatiaUser_Name.Location = New System.Drawing.Point(17, 23)
        Me.Label_ZaldatiaUser_Name.Name = "Label_ZaldatiaUser_Name"
        Me.Label_ZaldatiaUser_Name.Size = New System.Drawing.Size(35, 13)
        Me.Label_ZaldatiaUser_Name.TabIndex = 49
        Me.Label_ZaldatiaUser_Name.Text = "Name"
        '
        'txtZaldatiaUser_Group
        '
        Me.txtZaldatiaUser_Group.Location = New System.Drawing.Point(76, 45)
        Me.txtZaldatiaUser_Group.Name = "txtZaldatiaUser_Group"
        Me.txtZaldatiaUser_Group.ReadOnly = True
        Me.txtZaldatiaUser_Group.Size = New System.Drawing.Size(164, 20)
        Me.txtZaldatiaUser_Group.TabIndex = 52
        '
        'txtZaldatiaUser_Name
        '
        Me.txtZaldatiaUser_Name.Location = New System.Drawing.Point(76, 19)
        Me.txtZaldatiaUser_Name.Name = "txtZaldatiaUser_Name"
        Me.txtZaldatiaUser_Name.ReadOnly = True
        Me.txtZaldatiaUser_Name.Size = New System.Drawing.Size(164, 20)
        Me.txtZaldatiaUser_Name.TabIndex = 50
        '
        'Label_ZaldatiaUser_Group
        '
        Me.Label_ZaldatiaUser_Group.AutoSize = True
        Me.Label_ZaldatiaUser_Group.Location = New System.Drawing.Point(17, 49)
        Me.Label_ZaldatiaUser_Group.Name = "Label_ZaldatiaUser_Group"
        Me.Label_ZaldatiaUser_Group.Size = New System.Drawing.Size(33, 13)
        Me.Label_ZaldatiaUser_Group.TabIndex = 51
        Me.Label_ZaldatiaUser_Group.Text = "Goup"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.cmdSmtpTest)
        Me.GroupBox1.Controls.Add(Me.lblSmtpLastAddress)
        Me.GroupBox1.Controls.Add(Me.lblSmtpLastStatus)
        Me.GroupBox1.Controls.Add(Me.Label26)
        Me.GroupBox1.Controls.Add(Me.Label25)
        Me.GroupBox1.Controls.Add(Me.cmdEmail_Read)
        Me.GroupBox1.Controls.Add(Me.cmdEmail_Save)
        Me.GroupBox1.Controls.Add(Me.txtSmtpServer)
        Me.GroupBox1.Controls.Add(Me.txtSmtpPassword)
        Me.GroupBox1.Controls.Add(Me.Label_Smtp_Server)
        Me.GroupBox1.Controls.Add(Me.Label23)
        Me.GroupBox1.Controls.Add(Me.Label22)
        Me.GroupBox1.Controls.Add(Me.txtSmtpUser)
        Me.GroupBox1.Controls.Add(Me.txtSmtpPort)
        Me.GroupBox1.Controls.Add(Me.Label24)
        Me.GroupBox1.Location = New System.Drawing.Point(28, 11)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(259, 204)
        Me.GroupBox1.TabIndex = 8
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "SMTP Settings"
        '
        'cmdSmtpTest
        '
        Me.cmdSmtpTest.Location = New System.Drawing.Point(169, 166)
        Me.cmdSmtpTest.Name = "cmdSmtpTest"
        Me.cmdSmtpTest.Size = New System.Drawing.Size(71, 23)
        Me.cmdSmtpTest.TabIndex = 46
        Me.cmdSmtpTest.Text = "Test"
        Me.cmdSmtpTest.UseVisualStyleBackColor = True
        '
        'lblSmtpLastAddress
        '
        Me.lblSmtpLastAddress.AutoSize = True
        Me.lblSmtpLastAddress.Location = New System.Drawing.Point(91, 182)
        Me.lblSmtpLastAddress.Name = "lblSmtpLastAddress"
        Me.lblSmtpLastAddress.Size = New System.Drawing.Size(27, 13)
        Me.lblSmtpLastAddress.TabIndex = 45
        Me.lblSmtpLastAddress.Text = "N/A"
        '
        'lblSmtpLastStatus
        '
        Me.lblSmtpLastStatus.AutoSize = True
        Me.lblSmtpLastStatus.Location = New System.Drawing.Point(91, 163)
        Me.lblSmtpLastStatus.Name = "lblSmtpLastStatus"
        Me.lblSmtpLastStatus.Size = New System.Drawing.Size(27, 13)
        Me.lblSmtpLastStatus.TabIndex = 44
        Me.lblSmtpLastStatus.Text = "N/A"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(17, 182)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(68, 13)
        Me.Label26.TabIndex = 43
        Me.Label26.Text = "Last-Address"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(17, 163)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(60, 13)
        Me.Label25.TabIndex = 42
        Me.Label25.Text = "Last-Status"
        '
        'cmdEmail_Read
        '
        Me.cmdEmail_Read.Location = New System.Drawing.Point(76, 132)
        Me.cmdEmail_Read.Name = "cmdEmail_Read"
        Me.cmdEmail_Read.Size = New System.Drawing.Size(71, 23)
        Me.cmdEmail_Read.TabIndex = 41
        Me.cmdEmail_Read.Text = "Read"
        Me.cmdEmail_Read.UseVisualStyleBackColor = True
        '
        'cmdEmail_Save
        '
        Me.cmdEmail_Save.Location = New System.Drawing.Point(169, 132)
        Me.cmdEmail_Save.Name = "cmdEmail_Save"
        Me.cmdEmail_Save.Size = New System.Drawing.Size(71, 23)
        Me.cmdEmail_Save.TabIndex = 40
        Me.cmdEmail_Save.Text = "Save"
        Me.cmdEmail_Save.UseVisualStyleBackColor = True
        '
        'txtSmtpServer
        '
        Me.txtSmtpServer.Location = New System.Drawing.Point(76, 22)
        Me.txtSmtpServer.Name = "txtSmtpServer"
        Me.txtSmtpServer.Size = New System.Drawing.Size(164, 20)
        Me.txtSmtpServer.TabIndex = 1
        '
        'txtSmtpPassword
        '
        Me.txtSmtpPassword.Location = New System.Drawing.Point(76, 106)
        Me.txtSmtpPassword.Name = "txtSmtpPassword"
        Me.txtSmtpPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtSmtpPassword.Size = New System.Drawing.Size(164, 20)
        Me.txtSmtpPassword.TabIndex = 7
        '
        'Label_Smtp_Server
        '
        Me.Label_Smtp_Server.AutoSize = True
        Me.Label_Smtp_Server.Location = New System.Drawing.Point(17, 26)
        Me.Label_Smtp_Server.Name = "Label_Smtp_Server"
        Me.Label_Smtp_Server.Size = New System.Drawing.Size(38, 13)
        Me.Label_Smtp_Server.TabIndex = 0
        Me.Label_Smtp_Server.Text = "Server"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(17, 110)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(53, 13)
        Me.Label23.TabIndex = 6
        Me.Label23.Text = "Password"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(17, 55)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(26, 13)
        Me.Label22.TabIndex = 2
        Me.Label22.Text = "Port"
        '
        'txtSmtpUser
        '
        Me.txtSmtpUser.Location = New System.Drawing.Point(76, 77)
        Me.txtSmtpUser.Name = "txtSmtpUser"
        Me.txtSmtpUser.Size = New System.Drawing.Size(164, 20)
        Me.txtSmtpUser.TabIndex = 5
        '
        'txtSmtpPort
        '
        Me.txtSmtpPort.Location = New System.Drawing.Point(76, 51)
        Me.txtSmtpPort.Name = "txtSmtpPort"
        Me.txtSmtpPort.Size = New System.Drawing.Size(164, 20)
        Me.txtSmtpPort.TabIndex = 3
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(17, 81)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(29, 13)
        Me.Label24.TabIndex = 4
        Me.Label24.Text = "User"
        '
        'TabPageScriptsAndScheduler
        '
        Me.TabPageScriptsAndScheduler.Controls.Add(Me.SplitContainer1)
        Me.TabPageScriptsAndScheduler.Location = New System.Drawing.Point(4, 22)
        Me.TabPageScriptsAndScheduler.Name = "TabPageScriptsAndScheduler"
        Me.TabPageScriptsAndScheduler.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageScriptsAndScheduler.Size = New System.Drawing.Size(662, 598)
        Me.TabPageScriptsAndScheduler.TabIndex = 0
        Me.TabPageScriptsAndScheduler.Text = "Scrips And Scheduler"
        Me.TabPageScriptsAndScheduler.UseVisualStyleBackColor = True
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(3, 3)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.PanelScripts)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.Panel1)
        Me.SplitContainer1.Size = New System.Drawing.Size(656, 592)
        Me.SplitContainer1.SplitterDistance = 283
        Me.SplitContainer1.TabIndex = 0
        '
        'PanelScripts
        '
        Me.PanelScripts.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.PanelScripts.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelScripts.Controls.Add(Me.lstScripts)
        Me.PanelScripts.Controls.Add(Me.StatusStrip3)
        Me.PanelScripts.Controls.Add(Me.ToolStrip2)
        Me.PanelScripts.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelScripts.Location = New System.Drawing.Point(0, 0)
        Me.PanelScripts.Name = "PanelScripts"
        Me.PanelScripts.Size = New System.Drawing.Size(656, 283)
        Me.PanelScripts.TabIndex = 1
        '
        'lstScripts
        '
        Me.lstScripts.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.Scripts_ID_c, Me.Scripts_Name, Me.Scripts_Owner, Me.Scripts_Policy, Me.Scripts_Dont_Require_Permission, Me.Scripts_RunCount, Me.Scripts_Source})
        Me.lstScripts.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstScripts.FullRowSelect = True
        Me.lstScripts.HideSelection = False
        Me.lstScripts.Location = New System.Drawing.Point(0, 25)
        Me.lstScripts.Name = "lstScripts"
        Me.lstScripts.Size = New System.Drawing.Size(654, 234)
        Me.lstScripts.TabIndex = 5
        Me.lstScripts.UseCompatibleStateImageBehavior = False
        Me.lstScripts.View = System.Windows.Forms.View.Details
        '
        'Scripts_ID_c
        '
        Me.Scripts_ID_c.Text = "ID"
        Me.Scripts_ID_c.Width = 36
        '
        'Scripts_Name
        '
        Me.Scripts_Name.Text = "Name"
        Me.Scripts_Name.Width = 202
        '
        'Scripts_Owner
        '
        Me.Scripts_Owner.Text = "Owner"
        '
        'Scripts_Policy
        '
        Me.Scripts_Policy.Text = "Policy"
        Me.Scripts_Policy.Width = 0
        '
        'Scripts_Dont_Require_Permission
        '
        Me.Scripts_Dont_Require_Permission.Text = "Permiss"
        '
        'Scripts_RunCount
        '
        Me.Scripts_RunCount.Text = "Run Count"
        Me.Scripts_RunCount.Width = 78
        '
        'Scripts_Source
        '
        Me.Scripts_Source.Text = "Source"
        Me.Scripts_Source.Width = 0
        '
        'StatusStrip3
        '
        Me.StatusStrip3.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel7, Me.ToolStripStatusLabel10, Me.ToolStripStatusLabel11, Me.ToolStripStatusLabel12, Me.ToolStripStatusLabel13})
        Me.StatusStrip3.Location = New System.Drawing.Point(0, 259)
        Me.StatusStrip3.Name = "StatusStrip3"
        Me.StatusStrip3.Size = New System.Drawing.Size(654, 22)
        Me.StatusStrip3.TabIndex = 4
        Me.StatusStrip3.Text = "StatusStrip3"
        '
        'ToolStripStatusLabel7
        '
        Me.ToolStripStatusLabel7.Name = "ToolStripStatusLabel7"
        Me.ToolStripStatusLabel7.Size = New System.Drawing.Size(43, 17)
        Me.ToolStripStatusLabel7.Text = "Count:"
        '
        'ToolStripStatusLabel10
        '
        Me.ToolStripStatusLabel10.Name = "ToolStripStatusLabel10"
        Me.ToolStripStatusLabel10.Size = New System.Drawing.Size(13, 17)
        Me.ToolStripStatusLabel10.Text = "0"
        '
        'ToolStripStatusLabel11
        '
        Me.ToolStripStatusLabel11.Name = "ToolStripStatusLabel11"
        Me.ToolStripStatusLabel11.Size = New System.Drawing.Size(10, 17)
        Me.ToolStripStatusLabel11.Text = "|"
        '
        'ToolStripStatusLabel12
        '
        Me.ToolStripStatusLabel12.Name = "ToolStripStatusLabel12"
        Me.ToolStripStatusLabel12.Size = New System.Drawing.Size(42, 17)
        Me.ToolStripStatusLabel12.Text = "Status:"
        '
        'ToolStripStatusLabel13
        '
        Me.ToolStripStatusLabel13.Name = "ToolStripStatusLabel13"
        Me.ToolStripStatusLabel13.Size = New System.Drawing.Size(29, 17)
        Me.ToolStripStatusLabel13.Text = "N/A"
        '
        'ToolStrip2
        '
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Label_Scripts, Me.cmdScripts_Refresh, Me.cmdMikrotik_Add, Me.cmdMikrotik_Delete, Me.ToolStripSeparator2, Me.cmdScripts_Fix})
        Me.ToolStrip2.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip2.Name = "ToolStrip2"
        Me.ToolStrip2.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStrip2.Size = New System.Drawing.Size(654, 25)
        Me.ToolStrip2.TabIndex = 3
        Me.ToolStrip2.Text = "ToolStrip2"
        '
        'Label_Scripts
        '
        Me.Label_Scripts.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.Label_Scripts.Name = "Label_Scripts"
        Me.Label_Scripts.Size = New System.Drawing.Size(42, 22)
        Me.Label_Scripts.Text = "Scripts"
        '
        'cmdScripts_Refresh
        '
        Me.cmdScripts_Refresh.Image = CType(resources.GetObject("cmdScripts_Refresh.Image"), System.Drawing.Image)
        Me.cmdScripts_Refresh.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdScripts_Refresh.Name = "cmdScripts_Refresh"
        Me.cmdScripts_Refresh.Size = New System.Drawing.Size(66, 22)
        Me.cmdScripts_Refresh.Text = "Refresh"
        '
        'cmdMikrotik_Add
        '
        Me.cmdMikrotik_Add.Image = CType(resources.GetObject("cmdMikrotik_Add.Image"), System.Drawing.Image)
        Me.cmdMikrotik_Add.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdMikrotik_Add.Name = "cmdMikrotik_Add"
        Me.cmdMikrotik_Add.Size = New System.Drawing.Size(49, 22)
        Me.cmdMikrotik_Add.Text = "Add"
        '
        'cmdMikrotik_Delete
        '
        Me.cmdMikrotik_Delete.Image = CType(resources.GetObject("cmdMikrotik_Delete.Image"), System.Drawing.Image)
        Me.cmdMikrotik_Delete.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdMikrotik_Delete.Name = "cmdMikrotik_Delete"
        Me.cmdMikrotik_Delete.Size = New System.Drawing.Size(60, 22)
        Me.cmdMikrotik_Delete.Text = "Delete"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'cmdScripts_Fix
        '
        Me.cmdScripts_Fix.Image = CType(resources.GetObject("cmdScripts_Fix.Image"), System.Drawing.Image)
        Me.cmdScripts_Fix.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdScripts_Fix.Name = "cmdScripts_Fix"
        Me.cmdScripts_Fix.Size = New System.Drawing.Size(42, 22)
        Me.cmdScripts_Fix.Text = "Fix"
        '
        'Panel1
        '
        Me.Panel1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.lstScheduler)
        Me.Panel1.Controls.Add(Me.StatusStrip4)
        Me.Panel1.Controls.Add(Me.ToolStrip3)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(656, 305)
        Me.Panel1.TabIndex = 2
        '
        'lstScheduler
        '
        Me.lstScheduler.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.Scheduler_ID, Me.Scheduler_Name, Me.Scheduler__StartDate, Me.Scheduler_StartTime, Me.Scheduler_Interval, Me.Scheduler_OnEvent, Me.Scheduler_RunCount})
        Me.lstScheduler.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstScheduler.FullRowSelect = True
        Me.lstScheduler.HideSelection = False
        Me.lstScheduler.Location = New System.Drawing.Point(0, 25)
        Me.lstScheduler.Name = "lstScheduler"
        Me.lstScheduler.Size = New System.Drawing.Size(654, 256)
        Me.lstScheduler.TabIndex = 8
        Me.lstScheduler.UseCompatibleStateImageBehavior = False
        Me.lstScheduler.View = System.Windows.Forms.View.Details
        '
        'Scheduler_ID
        '
        Me.Scheduler_ID.Text = "ID"
        Me.Scheduler_ID.Width = 36
        '
        'Scheduler_Name
        '
        Me.Scheduler_Name.Text = "Name"
        Me.Scheduler_Name.Width = 202
        '
        'Scheduler__StartDate
        '
        Me.Scheduler__StartDate.Text = "Start-Date"
        '
        'Scheduler_StartTime
        '
        Me.Scheduler_StartTime.Text = "Start Time"
        '
        'Scheduler_Interval
        '
        Me.Scheduler_Interval.Text = "Interval"
        '
        'Scheduler_OnEvent
        '
        Me.Scheduler_OnEvent.Text = "On Event"
        Me.Scheduler_OnEvent.Width = 0
        '
        'Scheduler_RunCount
        '
        Me.Scheduler_RunCount.Text = "Run"
        Me.Scheduler_RunCount.Width = 50
        '
        'StatusStrip4
        '
        Me.StatusStrip4.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel4, Me.ToolStripStatusLabel5, Me.ToolStripStatusLabel8, Me.ToolStripStatusLabel9, Me.ToolStripStatusLabel14})
        Me.StatusStrip4.Location = New System.Drawing.Point(0, 281)
        Me.StatusStrip4.Name = "StatusStrip4"
        Me.StatusStrip4.Size = New System.Drawing.Size(654, 22)
        Me.StatusStrip4.TabIndex = 7
        Me.StatusStrip4.Text = "StatusStrip4"
        '
        'ToolStripStatusLabel4
        '
        Me.ToolStripStatusLabel4.Name = "ToolStripStatusLabel4"
        Me.ToolStripStatusLabel4.Size = New System.Drawing.Size(43, 17)
        Me.ToolStripStatusLabel4.Text = "Count:"
        '
        'ToolStripStatusLabel5
        '
        Me.ToolStripStatusLabel5.Name = "ToolStripStatusLabel5"
        Me.ToolStripStatusLabel5.Size = New System.Drawing.Size(13, 17)
        Me.ToolStripStatusLabel5.Text = "0"
        '
        'ToolStripStatusLabel8
        '
        Me.ToolStripStatusLabel8.Name = "ToolStripStatusLabel8"
        Me.ToolStripStatusLabel8.Size = New System.Drawing.Size(10, 17)
        Me.ToolStripStatusLabel8.Text = "|"
        '
        'ToolStripStatusLabel9
        '
        Me.ToolStripStatusLabel9.Name = "ToolStripStatusLabel9"
        Me.ToolStripStatusLabel9.Size = New System.Drawing.Size(42, 17)
        Me.ToolStripStatusLabel9.Text = "Status:"
        '
        'ToolStripStatusLabel14
        '
        Me.ToolStripStatusLabel14.Name = "ToolStripStatusLabel14"
        Me.ToolStripStatusLabel14.Size = New System.Drawing.Size(29, 17)
        Me.ToolStripStatusLabel14.Text = "N/A"
        '
        'ToolStrip3
        '
        Me.ToolStrip3.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Label_Scheduler, Me.cmdScheduler_Refresh, Me.cmdScheduler_Add, Me.cmdScheduler_Delete, Me.ToolStripSeparator3, Me.cmdScheduler_Fix})
        Me.ToolStrip3.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip3.Name = "ToolStrip3"
        Me.ToolStrip3.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStrip3.Size = New System.Drawing.Size(654, 25)
        Me.ToolStrip3.TabIndex = 6
        Me.ToolStrip3.Text = "ToolStrip3"
        '
        'Label_Scheduler
        '
        Me.Label_Scheduler.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.Label_Scheduler.Name = "Label_Scheduler"
        Me.Label_Scheduler.Size = New System.Drawing.Size(59, 22)
        Me.Label_Scheduler.Text = "Scheduler"
        '
        'cmdScheduler_Refresh
        '
        Me.cmdScheduler_Refresh.Image = CType(resources.GetObject("cmdScheduler_Refresh.Image"), System.Drawing.Image)
        Me.cmdScheduler_Refresh.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdScheduler_Refresh.Name = "cmdScheduler_Refresh"
        Me.cmdScheduler_Refresh.Size = New System.Drawing.Size(66, 22)
        Me.cmdScheduler_Refresh.Text = "Refresh"
        '
        'cmdScheduler_Add
        '
        Me.cmdScheduler_Add.Image = CType(resources.GetObject("cmdScheduler_Add.Image"), System.Drawing.Image)
        Me.cmdScheduler_Add.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdScheduler_Add.Name = "cmdScheduler_Add"
        Me.cmdScheduler_Add.Size = New System.Drawing.Size(49, 22)
        Me.cmdScheduler_Add.Text = "Add"
        '
        'cmdScheduler_Delete
        '
        Me.cmdScheduler_Delete.Image = CType(resources.GetObject("cmdScheduler_Delete.Image"), System.Drawing.Image)
        Me.cmdScheduler_Delete.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdScheduler_Delete.Name = "cmdScheduler_Delete"
        Me.cmdScheduler_Delete.Size = New System.Drawing.Size(60, 22)
        Me.cmdScheduler_Delete.Text = "Delete"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'cmdScheduler_Fix
        '
        Me.cmdScheduler_Fix.Image = CType(resources.GetObject("cmdScheduler_Fix.Image"), System.Drawing.Image)
        Me.cmdScheduler_Fix.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdScheduler_Fix.Name = "cmdScheduler_Fix"
        Me.cmdScheduler_Fix.Size = New System.Drawing.Size(42, 22)
        Me.cmdScheduler_Fix.Text = "Fix"
        '
        'TabPageIpServiceAndServicePorts
        '
        Me.TabPageIpServiceAndServicePorts.Controls.Add(Me.SplitContainerIpServicesAndServicePorts)
        Me.TabPageIpServiceAndServicePorts.Location = New System.Drawing.Point(4, 22)
        Me.TabPageIpServiceAndServicePorts.Name = "TabPageIpServiceAndServicePorts"
        Me.TabPageIpServiceAndServicePorts.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageIpServiceAndServicePorts.Size = New System.Drawing.Size(662, 598)
        Me.TabPageIpServiceAndServicePorts.TabIndex = 1
        Me.TabPageIpServiceAndServicePorts.Text = "IpServices And Ports"
        Me.TabPageIpServiceAndServicePorts.UseVisualStyleBackColor = True
        '
        'SplitContainerIpServicesAndServicePorts
        '
        Me.SplitContainerIpServicesAndServicePorts.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerIpServicesAndServicePorts.Location = New System.Drawing.Point(3, 3)
        Me.SplitContainerIpServicesAndServicePorts.Name = "SplitContainerIpServicesAndServicePorts"
        Me.SplitContainerIpServicesAndServicePorts.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainerIpServicesAndServicePorts.Panel1
        '
        Me.SplitContainerIpServicesAndServicePorts.Panel1.Controls.Add(Me.PanelIpServices)
        '
        'SplitContainerIpServicesAndServicePorts.Panel2
        '
        Me.SplitContainerIpServicesAndServicePorts.Panel2.Controls.Add(Me.Panel2)
        Me.SplitContainerIpServicesAndServicePorts.Size = New System.Drawing.Size(656, 592)
        Me.SplitContainerIpServicesAndServicePorts.SplitterDistance = 250
        Me.SplitContainerIpServicesAndServicePorts.TabIndex = 0
        '
        'PanelIpServices
        '
        Me.PanelIpServices.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.PanelIpServices.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelIpServices.Controls.Add(Me.lstIPServices)
        Me.PanelIpServices.Controls.Add(Me.ToolStrip1)
        Me.PanelIpServices.Controls.Add(Me.StatusStrip1)
        Me.PanelIpServices.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelIpServices.Location = New System.Drawing.Point(0, 0)
        Me.PanelIpServices.Name = "PanelIpServices"
        Me.PanelIpServices.Size = New System.Drawing.Size(656, 250)
        Me.PanelIpServices.TabIndex = 0
        '
        'lstIPServices
        '
        Me.lstIPServices.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ID_c, Me.IpService_Name_c, Me.IpService_Port, Me.IpService_Available, Me.IpService_Disabled})
        Me.lstIPServices.ContextMenuStrip = Me.rcListIpService
        Me.lstIPServices.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstIPServices.FullRowSelect = True
        Me.lstIPServices.HideSelection = False
        Me.lstIPServices.Location = New System.Drawing.Point(0, 25)
        Me.lstIPServices.Name = "lstIPServices"
        Me.lstIPServices.Size = New System.Drawing.Size(654, 201)
        Me.lstIPServices.TabIndex = 2
        Me.lstIPServices.UseCompatibleStateImageBehavior = False
        Me.lstIPServices.View = System.Windows.Forms.View.Details
        '
        'ID_c
        '
        Me.ID_c.Text = "ID"
        Me.ID_c.Width = 50
        '
        'IpService_Name_c
        '
        Me.IpService_Name_c.Text = "Name"
        Me.IpService_Name_c.Width = 74
        '
        'IpService_Port
        '
        Me.IpService_Port.Text = "Port"
        '
        'IpService_Available
        '
        Me.IpService_Available.Text = "Available From"
        Me.IpService_Available.Width = 284
        '
        'IpService_Disabled
        '
        Me.IpService_Disabled.Text = "Disabled"
        Me.IpService_Disabled.Width = 0
        '
        'rcListIpService
        '
        Me.rcListIpService.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EnableToolStripMenuItem, Me.DisableToolStripMenuItem, Me.ToolStripMenuItem1, Me.ModifyToolStripMenuItem, Me.SetAddressToolStripMenuItem})
        Me.rcListIpService.Name = "ContextMenuStrip1"
        Me.rcListIpService.Size = New System.Drawing.Size(136, 98)
        '
        'EnableToolStripMenuItem
        '
        Me.EnableToolStripMenuItem.Name = "EnableToolStripMenuItem"
        Me.EnableToolStripMenuItem.Size = New System.Drawing.Size(135, 22)
        Me.EnableToolStripMenuItem.Text = "Enable"
        '
        'DisableToolStripMenuItem
        '
        Me.DisableToolStripMenuItem.Name = "DisableToolStripMenuItem"
        Me.DisableToolStripMenuItem.Size = New System.Drawing.Size(135, 22)
        Me.DisableToolStripMenuItem.Text = "Disable"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(132, 6)
        '
        'ModifyToolStripMenuItem
        '
        Me.ModifyToolStripMenuItem.Name = "ModifyToolStripMenuItem"
        Me.ModifyToolStripMenuItem.Size = New System.Drawing.Size(135, 22)
        Me.ModifyToolStripMenuItem.Text = "Modify"
        '
        'SetAddressToolStripMenuItem
        '
        Me.SetAddressToolStripMenuItem.Name = "SetAddressToolStripMenuItem"
        Me.SetAddressToolStripMenuItem.Size = New System.Drawing.Size(135, 22)
        Me.SetAddressToolStripMenuItem.Text = "Set Address"
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Label_IpServices, Me.cmdIpServices_Refresh, Me.cmdIpServices_Enable, Me.cmdIpServices_Disable, Me.ToolStripSeparator1, Me.cmdIpServices_Fix})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStrip1.Size = New System.Drawing.Size(654, 25)
        Me.ToolStrip1.TabIndex = 0
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'Label_IpServices
        '
        Me.Label_IpServices.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.Label_IpServices.Name = "Label_IpServices"
        Me.Label_IpServices.Size = New System.Drawing.Size(62, 22)
        Me.Label_IpServices.Text = "IP Services"
        '
        'cmdIpServices_Refresh
        '
        Me.cmdIpServices_Refresh.Image = CType(resources.GetObject("cmdIpServices_Refresh.Image"), System.Drawing.Image)
        Me.cmdIpServices_Refresh.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdIpServices_Refresh.Name = "cmdIpServices_Refresh"
        Me.cmdIpServices_Refresh.Size = New System.Drawing.Size(66, 22)
        Me.cmdIpServices_Refresh.Text = "Refresh"
        '
        'cmdIpServices_Enable
        '
        Me.cmdIpServices_Enable.Image = CType(resources.GetObject("cmdIpServices_Enable.Image"), System.Drawing.Image)
        Me.cmdIpServices_Enable.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdIpServices_Enable.Name = "cmdIpServices_Enable"
        Me.cmdIpServices_Enable.Size = New System.Drawing.Size(62, 22)
        Me.cmdIpServices_Enable.Text = "Enable"
        '
        'cmdIpServices_Disable
        '
        Me.cmdIpServices_Disable.Image = CType(resources.GetObject("cmdIpServices_Disable.Image"), System.Drawing.Image)
        Me.cmdIpServices_Disable.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdIpServices_Disable.Name = "cmdIpServices_Disable"
        Me.cmdIpServices_Disable.Size = New System.Drawing.Size(65, 22)
        Me.cmdIpServices_Disable.Text = "Disable"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'cmdIpServices_Fix
        '
        Me.cmdIpServices_Fix.Image = CType(resources.GetObject("cmdIpServices_Fix.Image"), System.Drawing.Image)
        Me.cmdIpServices_Fix.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdIpServices_Fix.Name = "cmdIpServices_Fix"
        Me.cmdIpServices_Fix.Size = New System.Drawing.Size(42, 22)
        Me.cmdIpServices_Fix.Text = "Fix"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.lblIpServices_Count, Me.ToolStripStatusLabel2, Me.ToolStripStatusLabel3, Me.lblIpServices_Status})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 226)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(654, 22)
        Me.StatusStrip1.TabIndex = 1
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(43, 17)
        Me.ToolStripStatusLabel1.Text = "Count:"
        '
        'lblIpServices_Count
        '
        Me.lblIpServices_Count.Name = "lblIpServices_Count"
        Me.lblIpServices_Count.Size = New System.Drawing.Size(13, 17)
        Me.lblIpServices_Count.Text = "0"
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(10, 17)
        Me.ToolStripStatusLabel2.Text = "|"
        '
        'ToolStripStatusLabel3
        '
        Me.ToolStripStatusLabel3.Name = "ToolStripStatusLabel3"
        Me.ToolStripStatusLabel3.Size = New System.Drawing.Size(42, 17)
        Me.ToolStripStatusLabel3.Text = "Status:"
        '
        'lblIpServices_Status
        '
        Me.lblIpServices_Status.Name = "lblIpServices_Status"
        Me.lblIpServices_Status.Size = New System.Drawing.Size(29, 17)
        Me.lblIpServices_Status.Text = "N/A"
        '
        'Panel2
        '
        Me.Panel2.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.ListView1)
        Me.Panel2.Controls.Add(Me.ToolStrip4)
        Me.Panel2.Controls.Add(Me.StatusStrip5)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(656, 338)
        Me.Panel2.TabIndex = 1
        '
        'ListView1
        '
        Me.ListView1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader5})
        Me.ListView1.ContextMenuStrip = Me.rcListIpService
        Me.ListView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListView1.FullRowSelect = True
        Me.ListView1.HideSelection = False
        Me.ListView1.Location = New System.Drawing.Point(0, 25)
        Me.ListView1.Name = "ListView1"
        Me.ListView1.Size = New System.Drawing.Size(654, 289)
        Me.ListView1.TabIndex = 2
        Me.ListView1.UseCompatibleStateImageBehavior = False
        Me.ListView1.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "ID"
        Me.ColumnHeader1.Width = 50
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Name"
        Me.ColumnHeader2.Width = 74
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Port"
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "Available From"
        Me.ColumnHeader4.Width = 284
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "Disabled"
        Me.ColumnHeader5.Width = 0
        '
        'ToolStrip4
        '
        Me.ToolStrip4.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabel1, Me.ToolStripButton1, Me.ToolStripButton2, Me.ToolStripButton3, Me.ToolStripSeparator4, Me.ToolStripButton4})
        Me.ToolStrip4.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip4.Name = "ToolStrip4"
        Me.ToolStrip4.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStrip4.Size = New System.Drawing.Size(654, 25)
        Me.ToolStrip4.TabIndex = 0
        Me.ToolStrip4.Text = "ToolStrip4"
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(62, 22)
        Me.ToolStripLabel1.Text = "IP Services"
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.Image = CType(resources.GetObject("ToolStripButton1.Image"), System.Drawing.Image)
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(66, 22)
        Me.ToolStripButton1.Text = "Refresh"
        '
        'ToolStripButton2
        '
        Me.ToolStripButton2.Image = CType(resources.GetObject("ToolStripButton2.Image"), System.Drawing.Image)
        Me.ToolStripButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Size = New System.Drawing.Size(62, 22)
        Me.ToolStripButton2.Text = "Enable"
        '
        'ToolStripButton3
        '
        Me.ToolStripButton3.Image = CType(resources.GetObject("ToolStripButton3.Image"), System.Drawing.Image)
        Me.ToolStripButton3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton3.Name = "ToolStripButton3"
        Me.ToolStripButton3.Size = New System.Drawing.Size(65, 22)
        Me.ToolStripButton3.Text = "Disable"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButton4
        '
        Me.ToolStripButton4.Image = CType(resources.GetObject("ToolStripButton4.Image"), System.Drawing.Image)
        Me.ToolStripButton4.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton4.Name = "ToolStripButton4"
        Me.ToolStripButton4.Size = New System.Drawing.Size(42, 22)
        Me.ToolStripButton4.Text = "Fix"
        '
        'StatusStrip5
        '
        Me.StatusStrip5.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel15, Me.ToolStripStatusLabel16, Me.ToolStripStatusLabel17, Me.ToolStripStatusLabel18, Me.ToolStripStatusLabel19})
        Me.StatusStrip5.Location = New System.Drawing.Point(0, 314)
        Me.StatusStrip5.Name = "StatusStrip5"
        Me.StatusStrip5.Size = New System.Drawing.Size(654, 22)
        Me.StatusStrip5.TabIndex = 1
        Me.StatusStrip5.Text = "StatusStrip5"
        '
        'ToolStripStatusLabel15
        '
        Me.ToolStripStatusLabel15.Name = "ToolStripStatusLabel15"
        Me.ToolStripStatusLabel15.Size = New System.Drawing.Size(43, 17)
        Me.ToolStripStatusLabel15.Text = "Count:"
        '
        'ToolStripStatusLabel16
        '
        Me.ToolStripStatusLabel16.Name = "ToolStripStatusLabel16"
        Me.ToolStripStatusLabel16.Size = New System.Drawing.Size(13, 17)
        Me.ToolStripStatusLabel16.Text = "0"
        '
        'ToolStripStatusLabel17
        '
        Me.ToolStripStatusLabel17.Name = "ToolStripStatusLabel17"
        Me.ToolStripStatusLabel17.Size = New System.Drawing.Size(10, 17)
        Me.ToolStripStatusLabel17.Text = "|"
        '
        'ToolStripStatusLabel18
        '
        Me.ToolStripStatusLabel18.Name = "ToolStripStatusLabel18"
        Me.ToolStripStatusLabel18.Size = New System.Drawing.Size(42, 17)
        Me.ToolStripStatusLabel18.Text = "Status:"
        '
        'ToolStripStatusLabel19
        '
        Me.ToolStripStatusLabel19.Name = "ToolStripStatusLabel19"
        Me.ToolStripStatusLabel19.Size = New System.Drawing.Size(29, 17)
        Me.ToolStripStatusLabel19.Text = "N/A"
        '
        'TabPage1
        '
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(662, 598)
        Me.TabPage1.TabIndex = 3
        Me.TabPage1.Text = "VPNs"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'TimerTime
        '
        Me.TimerTime.Enabled = True
        Me.TimerTime.Interval = 1000
        '
        'TimerResources
        '
        Me.TimerResources.Enabled = True
        Me.TimerResources.Interval = 1000
        '
        'TimerIsOnline
        '
        Me.TimerIsOnline.Enabled = True
        Me.TimerIsOnline.Interval = 1000
        '
        'frmMainForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(956, 695)
        Me.Controls.Add(Me.SplitContainer1_Main)
        Me.Controls.Add(Me.StatusStrip2)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmMainForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmMainForm"
        Me.StatusStrip2.ResumeLayout(False)
        Me.StatusStrip2.PerformLayout()
        Me.SplitContainer1_Main.Panel1.ResumeLayout(False)
        Me.SplitContainer1_Main.Panel1.PerformLayout()
        Me.SplitContainer1_Main.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1_Main, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1_Main.ResumeLayout(False)
        Me.SplitContainer2_Sub.Panel1.ResumeLayout(False)
        Me.SplitContainer2_Sub.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer2_Sub, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer2_Sub.ResumeLayout(False)
        Me.GroupBoxInfo.ResumeLayout(False)
        Me.GroupBoxInfo.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.Email_User_tab.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TabPageScriptsAndScheduler.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.PanelScripts.ResumeLayout(False)
        Me.PanelScripts.PerformLayout()
        Me.StatusStrip3.ResumeLayout(False)
        Me.StatusStrip3.PerformLayout()
        Me.ToolStrip2.ResumeLayout(False)
        Me.ToolStrip2.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.StatusStrip4.ResumeLayout(False)
        Me.StatusStrip4.PerformLayout()
        Me.ToolStrip3.ResumeLayout(False)
        Me.ToolStrip3.PerformLayout()
        Me.TabPageIpServiceAndServicePorts.ResumeLayout(False)
        Me.SplitContainerIpServicesAndServicePorts.Panel1.ResumeLayout(False)
        Me.SplitContainerIpServicesAndServicePorts.Panel2.ResumeLayout(False)
        CType(Me.SplitContainerIpServicesAndServicePorts, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerIpServicesAndServicePorts.ResumeLayout(False)
        Me.PanelIpServices.ResumeLayout(False)
        Me.PanelIpServices.PerformLayout()
        Me.rcListIpService.ResumeLayout(False)
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ToolStrip4.ResumeLayout(False)
        Me.ToolStrip4.PerformLayout()
        Me.StatusStrip5.ResumeLayout(False)
        Me.StatusStrip5.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
