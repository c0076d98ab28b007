Partial Class frmSetupRouter
    Inherits System.Windows.Forms.Form

    Friend WithEvents cmdDisConnect As System.Windows.Forms.Button
    Friend WithEvents cmdConnect As System.Windows.Forms.Button
    Friend WithEvents txtPassword As System.Windows.Forms.TextBox
    Friend WithEvents txtUser As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtHost As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label_AutoUpgrade As System.Windows.Forms.Label
    Friend WithEvents Label_BackupAndFtp As System.Windows.Forms.Label
    Friend WithEvents Label_EnableVPN As System.Windows.Forms.Label
    Friend WithEvents Label_BlockWinbox As System.Windows.Forms.Label
    Friend WithEvents Label_SetEmail As System.Windows.Forms.Label
    Friend WithEvents Label_QOS As System.Windows.Forms.Label
    Friend WithEvents Label_FirewallRules As System.Windows.Forms.Label
    Friend WithEvents Label_UpdateGoodPlaces As System.Windows.Forms.Label
    Friend WithEvents cmdAutoUpgrade_Set As System.Windows.Forms.Button
    Friend WithEvents cmdBackupAndFtp_Set As System.Windows.Forms.Button
    Friend WithEvents cmdEnableVpnIn_Set As System.Windows.Forms.Button
    Friend WithEvents cmdBlockWinbox_Set As System.Windows.Forms.Button
    Friend WithEvents cmdEmail_Set As System.Windows.Forms.Button
    Friend WithEvents cmdQOS_Set As System.Windows.Forms.Button
    Friend WithEvents cmdFirewallRules_Set As System.Windows.Forms.Button
    Friend WithEvents cmdUpdateGoodPlaces_Set As System.Windows.Forms.Button
    Friend WithEvents cmdSetAll As System.Windows.Forms.Button
    Friend WithEvents cmdCheckAll As System.Windows.Forms.Button
    Friend WithEvents cmdBackupAndEmail_Set As System.Windows.Forms.Button
    Friend WithEvents Label_BackupAndEmail As System.Windows.Forms.Label
    Friend WithEvents cmdBackupAndEmail_Check As System.Windows.Forms.Button
    Friend WithEvents cmdUpdateGoodPlaces_Check As System.Windows.Forms.Button
    Friend WithEvents cmdEmail_Check As System.Windows.Forms.Button
    Friend WithEvents cmdQOS_Check As System.Windows.Forms.Button
    Friend WithEvents cmdFirewallRules_Check As System.Windows.Forms.Button
    Friend WithEvents cmdEnableVpnIn_Check As System.Windows.Forms.Button
    Friend WithEvents cmdBlockWinbox_Check As System.Windows.Forms.Button
    Friend WithEvents cmdBackupAndFtp_Check As System.Windows.Forms.Button
    Friend WithEvents cmdAutoUpgrade_Check As System.Windows.Forms.Button
    Friend WithEvents TimerIsOnline As System.Windows.Forms.Timer
    Friend WithEvents StatusStrip2 As System.Windows.Forms.StatusStrip
    Friend WithEvents lblTime As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel6 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents lblStatus As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents TimerTime As System.Windows.Forms.Timer
    Friend WithEvents GroupBoxMustHave As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBoxExtra As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBoxInfo As System.Windows.Forms.GroupBox
    Friend WithEvents txtIdentity As System.Windows.Forms.TextBox
    Friend WithEvents txtInternet_Interface As System.Windows.Forms.TextBox
    Friend WithEvents ProgressBarCPU As System.Windows.Forms.ProgressBar
    Friend WithEvents txtCpu As System.Windows.Forms.TextBox
    Friend WithEvents cmdInternetRead As System.Windows.Forms.Button
    Friend WithEvents ProgressBarFreeMemory As System.Windows.Forms.ProgressBar
    Friend WithEvents cmdIdentityRead As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cmdNetworkRead As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.MainConnectionAndConfiguration = New System.Windows.Forms.TabPage()
        Me.L2TPVPNsBetweenSites = New System.Windows.Forms.TabPage()
        Me.RDPPlacesvsBadPlaces = New System.Windows.Forms.TabPage()
        Me.TabTools = New System.Windows.Forms.TabPage()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtHost = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtUser = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtPassword = New System.Windows.Forms.TextBox()
        Me.cmdConnect = New System.Windows.Forms.Button()
        Me.cmdDisConnect = New System.Windows.Forms.Button()
        Me.cmdLoginSet_Admin = New System.Windows.Forms.Button()
        Me.cmdLoginSet_Zaldatia = New System.Windows.Forms.Button()
        Me.GroupBoxInfo = New System.Windows.Forms.GroupBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtIdentity = New System.Windows.Forms.TextBox()
        Me.cmdIdentityRead = New System.Windows.Forms.Button()
        Me.cmdIdentitySave = New System.Windows.Forms.Button()
        Me.lblChangeName = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.txtInternet_Interface = New System.Windows.Forms.TextBox()
        Me.cmdInternetRead = New System.Windows.Forms.Button()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtInternet_IP = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.txtInternet_Wan_IP = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.txtInternet_Gate = New System.Windows.Forms.TextBox()
        Me.Label_IP_Cloud = New System.Windows.Forms.Label()
        Me.lblCloudStatus = New System.Windows.Forms.Label()
        Me.cmdIP_Cloud_Check = New System.Windows.Forms.Button()
        Me.cmdIP_Cloud_Set = New System.Windows.Forms.Button()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.txtCloudName = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.txtCloudEnabled = New System.Windows.Forms.TextBox()
        Me.chkWanExists = New System.Windows.Forms.CheckBox()
        Me.cmdCheckWAN = New System.Windows.Forms.Button()
        Me.cmdSetWAN = New System.Windows.Forms.Button()
        Me.chkWanHasMembers = New System.Windows.Forms.CheckBox()
        Me.cmdWanCheckMembers = New System.Windows.Forms.Button()
        Me.cmdWanSetMembers = New System.Windows.Forms.Button()
        Me.GroupBoxInternalNetwork = New System.Windows.Forms.GroupBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtInternal_IP = New System.Windows.Forms.TextBox()
        Me.cmdInternalIP_Get = New System.Windows.Forms.Button()
        Me.cmdInternalIP_Change = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtDhcpStart = New System.Windows.Forms.TextBox()
        Me.txtDhcpStop = New System.Windows.Forms.TextBox()
        Me.cmdNetworkRead = New System.Windows.Forms.Button()
        Me.cmdNetworkSave = New System.Windows.Forms.Button()
        Me.GroupBoxResources = New System.Windows.Forms.GroupBox()
        Me.chkResource_Activate = New System.Windows.Forms.CheckBox()
        Me.cmdFixClock = New System.Windows.Forms.Button()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtUpTime = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtFreeMemory = New System.Windows.Forms.TextBox()
        Me.ProgressBarFreeMemory = New System.Windows.Forms.ProgressBar()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtTotalMemory = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtCpu = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtCpuFrequency = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtCpuLoad = New System.Windows.Forms.TextBox()
        Me.ProgressBarCPU = New System.Windows.Forms.ProgressBar()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.txtFreeHDD = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.txtTotalHDD = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtArchitecture = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtBoardName = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtVersion = New System.Windows.Forms.TextBox()
        Me.GroupBoxMustHave = New System.Windows.Forms.GroupBox()
        Me.Label_AutoUpgrade = New System.Windows.Forms.Label()
        Me.cmdAutoUpgrade_Check = New System.Windows.Forms.Button()
        Me.cmdAutoUpgrade_Set = New System.Windows.Forms.Button()
        Me.cmdAutoUpgrade_Run = New System.Windows.Forms.Button()
        Me.Label_BackupAndFtp = New System.Windows.Forms.Label()
        Me.cmdBackupAndFtp_Check = New System.Windows.Forms.Button()
        Me.cmdBackupAndFtp_Set = New System.Windows.Forms.Button()
        Me.cmdBackupAndFtp_Run = New System.Windows.Forms.Button()
        Me.Label_BackupAndEmail = New System.Windows.Forms.Label()
        Me.cmdBackupAndEmail_Check = New System.Windows.Forms.Button()
        Me.cmdBackupAndEmail_Set = New System.Windows.Forms.Button()
        Me.cmdBackupAndEmail_Run = New System.Windows.Forms.Button()
        Me.Label_SetEmail = New System.Windows.Forms.Label()
        Me.cmdEmail_Check = New System.Windows.Forms.Button()
        Me.cmdEmail_Set = New System.Windows.Forms.Button()
        Me.Label_FirewallRules = New System.Windows.Forms.Label()
        Me.cmdFirewallRules_Check = New System.Windows.Forms.Button()
        Me.cmdFirewallRules_Set = New System.Windows.Forms.Button()
        Me.Label_Block_DNS_Request_From_WAN = New System.Windows.Forms.Label()
        Me.cmdBlockDnsRequestFromWan_Check = New System.Windows.Forms.Button()
        Me.cmdBlockDnsRequestFromWan_Set = New System.Windows.Forms.Button()
        Me.Label_BlockWinbox = New System.Windows.Forms.Label()
        Me.cmdBlockWinbox_Check = New System.Windows.Forms.Button()
        Me.cmdBlockWinbox_Set = New System.Windows.Forms.Button()
        Me.Label_IP_Services = New System.Windows.Forms.Label()
        Me.cmdIP_Services_Check = New System.Windows.Forms.Button()
        Me.cmdIP_Services_Set = New System.Windows.Forms.Button()
        Me.GroupBoxExtra = New System.Windows.Forms.GroupBox()
        Me.Label_EnableVPN = New System.Windows.Forms.Label()
        Me.cmdEnableVpnIn_Check = New System.Windows.Forms.Button()
        Me.cmdEnableVpnIn_Set = New System.Windows.Forms.Button()
        Me.Label_QOS = New System.Windows.Forms.Label()
        Me.cmdQOS_Check = New System.Windows.Forms.Button()
        Me.cmdQOS_Set = New System.Windows.Forms.Button()
        Me.Label_UpdateGoodPlaces = New System.Windows.Forms.Label()
        Me.cmdUpdateGoodPlaces_Check = New System.Windows.Forms.Button()
        Me.cmdUpdateGoodPlaces_Set = New System.Windows.Forms.Button()
        Me.cmdUpdateGoodPlaces_Run = New System.Windows.Forms.Button()
        Me.Label_ZaldatiaUser = New System.Windows.Forms.Label()
        Me.cmdZaldatiaUserCheck = New System.Windows.Forms.Button()
        Me.cmdZaldatiaUserSet = New System.Windows.Forms.Button()
        Me.lblZaldatiaUserID = New System.Windows.Forms.Label()
        Me.GroupBoxCommands = New System.Windows.Forms.GroupBox()
        Me.cmdCheckAll = New System.Windows.Forms.Button()
        Me.cmdSetAll = New System.Windows.Forms.Button()
        Me.cmdBackup = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label_VPN_Zaldatia_Local_Interface = New System.Windows.Forms.Label()
        Me.txtVPN_Zaldatia_Local_Interface_Name = New System.Windows.Forms.TextBox()
        Me.cmdVPN_Zaldatia_Local_Interface_Check = New System.Windows.Forms.Button()
        Me.cmdVPN_Zaldatia_Local_Interface_Set = New System.Windows.Forms.Button()
        Me.Label_VPN_Zaldatia_Local_Route = New System.Windows.Forms.Label()
        Me.cmdVPN_Zaldatia_Local_Route_Check = New System.Windows.Forms.Button()
        Me.cmdVPN_Zaldatia_Local_Route_Set = New System.Windows.Forms.Button()
        Me.Label_VPN_Zaldatia_Zaldatia_Interface = New System.Windows.Forms.Label()
        Me.txtVPN_Zaldatia_PPP_Interface = New System.Windows.Forms.TextBox()
        Me.cmdVPN_Zaldatia_Zaldatia_Interface_Check = New System.Windows.Forms.Button()
        Me.cmdVPN_Zaldatia_Zaldatia_Interface_Set = New System.Windows.Forms.Button()
        Me.Label_VPN_Zaldatia_Zaldatia_Secret = New System.Windows.Forms.Label()
        Me.cmdVPN_Zaldatia_Zaldatia_Secret_Check = New System.Windows.Forms.Button()
        Me.cmdVPN_Zaldatia_Zaldatia_Secret_Set = New System.Windows.Forms.Button()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.txtVPN_Zaldatia_Zaldatia_User = New System.Windows.Forms.TextBox()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.txtVPN_Zaldatia_Zaldatia_Password = New System.Windows.Forms.TextBox()
        Me.cmdVPN_Zaldatia_Zaldatia_GeneratePassword = New System.Windows.Forms.Button()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.txtVPN_Zaldatia_Zaldatia_Type = New System.Windows.Forms.TextBox()
        Me.cmdVPN_Zaldatia_Check = New System.Windows.Forms.Button()
        Me.cmdVPN_Zaldatia_Set = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Button12 = New System.Windows.Forms.Button()
        Me.Button18 = New System.Windows.Forms.Button()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.Button13 = New System.Windows.Forms.Button()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.Button14 = New System.Windows.Forms.Button()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Button15 = New System.Windows.Forms.Button()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Button16 = New System.Windows.Forms.Button()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Button17 = New System.Windows.Forms.Button()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.Button19 = New System.Windows.Forms.Button()
        Me.Button24 = New System.Windows.Forms.Button()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.Button20 = New System.Windows.Forms.Button()
        Me.Button25 = New System.Windows.Forms.Button()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.TextBox6 = New System.Windows.Forms.TextBox()
        Me.Button21 = New System.Windows.Forms.Button()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Button22 = New System.Windows.Forms.Button()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Button23 = New System.Windows.Forms.Button()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.TextBox7 = New System.Windows.Forms.TextBox()
        Me.Button26 = New System.Windows.Forms.Button()
        Me.Button33 = New System.Windows.Forms.Button()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.TextBox8 = New System.Windows.Forms.TextBox()
        Me.Button27 = New System.Windows.Forms.Button()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Button30 = New System.Windows.Forms.Button()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Button31 = New System.Windows.Forms.Button()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Button32 = New System.Windows.Forms.Button()
        Me.TabControl2 = New System.Windows.Forms.TabControl()
        Me.RouterConfig = New System.Windows.Forms.TabPage()
        Me.ListFromServer = New System.Windows.Forms.TabPage()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.txtRdpPlaces_Marker = New System.Windows.Forms.TextBox()
        Me.lblBadPlaces = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.txtRdpPlaces_InWanSourceBad = New System.Windows.Forms.TextBox()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.txtRdpPlaces_ForwardWanSourceBad = New System.Windows.Forms.TextBox()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.txtRdpPlaces_OutWanTargetBad = New System.Windows.Forms.TextBox()
        Me.cmdRdpPlacesFirewallFilter_Check = New System.Windows.Forms.Button()
        Me.cmdRdpPlacesFirewallFilter_Make = New System.Windows.Forms.Button()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.TabControl3 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.lstRdpPlaces = New System.Windows.Forms.ListView()
        Me.rdp_id = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.rdp_ip_address = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.rdp_creation_date = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ServerID = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Good_rdp_places = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.HostName_rdp = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Location_rdp = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Region_rdp = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.City_rdp = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Country_rdp = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Postal_rdp = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Organisation_rdp = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.TimeZone_rdp = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.In_Bad = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.StatusStrip3 = New System.Windows.Forms.StatusStrip()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.RdpPlacesList_Refresh = New System.Windows.Forms.ToolStripButton()
        Me.toolStripSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.RdpPlacesList_New = New System.Windows.Forms.ToolStripButton()
        Me.RdpPlacesList_Open = New System.Windows.Forms.ToolStripButton()
        Me.RdpPlacesList_Delete = New System.Windows.Forms.ToolStripButton()
        Me.toolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmdCompareWithServer = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripStatusLabel3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblRdpPlaceslistCount = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lstBadPlaces = New System.Windows.Forms.ListView()
        Me.ID_Bad = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.IP_Bad = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Creation_Bad = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Comment_Bad = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.StatusStrip4 = New System.Windows.Forms.StatusStrip()
        Me.ToolStrip3 = New System.Windows.Forms.ToolStrip()
        Me.cmdBadPlacesList_Refresh = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmdBadPlacesList_New = New System.Windows.Forms.ToolStripButton()
        Me.cmdBadPlacesList_Open = New System.Windows.Forms.ToolStripButton()
        Me.cmdBadPlacesList_Delete = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmdBadPlacesSyncFromServer = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripStatusLabel4 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblBadPlaceslistCount = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lstServerList = New System.Windows.Forms.ListView()
        Me.ID = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Good = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.SourceRouter = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.IpAddress = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Comment = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.HostName = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Location = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Region = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.City = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Country = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Postal = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Organisation = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.TimeZone = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.cboServerList = New System.Windows.Forms.ToolStripComboBox()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmdListFromServer_Refresh = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmdListFromServer_New = New System.Windows.Forms.ToolStripButton()
        Me.cmdListFromServer_Open = New System.Windows.Forms.ToolStripButton()
        Me.cmdListFromServer_Delete = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripStatusLabel5 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblServerListCount = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.txtGetInfoOnIP = New System.Windows.Forms.TextBox()
        Me.cmdGetInfoOnIP = New System.Windows.Forms.Button()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.txtIpInfo_HostName = New System.Windows.Forms.TextBox()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.txtIpInfo_Location = New System.Windows.Forms.TextBox()
        Me.cmdIpInfo_MapIt = New System.Windows.Forms.Button()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.txtIpInfo_Region = New System.Windows.Forms.TextBox()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.txtIpInfo_City = New System.Windows.Forms.TextBox()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.txtIpInfo_Country = New System.Windows.Forms.TextBox()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.txtIpInfo_Postal = New System.Windows.Forms.TextBox()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.txtIpInfo_Organisation = New System.Windows.Forms.TextBox()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.txtIpInfo_TimeZone = New System.Windows.Forms.TextBox()
        Me.StatusStrip5 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel8 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblDownloadStatus = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel9 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ProgressBarDownload = New System.Windows.Forms.ToolStripProgressBar()
        Me.StatusStrip2 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblStatus = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblConnection = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripStatusLabel6 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblTime = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripStatusLabel7 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblTimeOnMikrotik = New System.Windows.Forms.ToolStripStatusLabel()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.cmdUpdate = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmdMainForm = New System.Windows.Forms.ToolStripMenuItem()
        Me.rcRdpBadPlaces = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.GetIPInfoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.AddClassCToBadPlacesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AddToServerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AddToServerAsGOODToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator()
        Me.DeleteFromRouterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.rcBadPlaces = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.DeletBadPlaceInRouter = New System.Windows.Forms.ToolStripMenuItem()
        Me.TimerTime = New System.Windows.Forms.Timer(Me.components)
        Me.TimerIsOnline = New System.Windows.Forms.Timer(Me.components)
        Me.TimerResources = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.TabControl1.SuspendLayout()
        Me.MainConnectionAndConfiguration.SuspendLayout()
        Me.L2TPVPNsBetweenSites.SuspendLayout()
        Me.RDPPlacesvsBadPlaces.SuspendLayout()
        Me.TabTools.SuspendLayout()
        Me.GroupBoxInfo.SuspendLayout()
        Me.GroupBoxInternalNetwork.SuspendLayout()
        Me.GroupBoxResources.SuspendLayout()
        Me.GroupBoxMustHave.SuspendLayout()
        Me.GroupBoxExtra.SuspendLayout()
        Me.GroupBoxCommands.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.TabControl2.SuspendLayout()
        Me.RouterConfig.SuspendLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.ListFromServer.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.TabControl3.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.StatusStrip3.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.StatusStrip4.SuspendLayout()
        Me.ToolStrip3.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.ToolStrip2.SuspendLayout()
        Me.StatusStrip5.SuspendLayout()
        Me.StatusStrip2.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.rcRdpBadPlaces.SuspendLayout()
        Me.rcBadPlaces.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.MainConnectionAndConfiguration)
        Me.TabControl1.Controls.Add(Me.L2TPVPNsBetweenSites)
        Me.TabControl1.Controls.Add(Me.RDPPlacesvsBadPlaces)
        Me.TabControl1.Controls.Add(Me.TabTools)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Location = New System.Drawing.Point(0, 24)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(1000, 630)
        Me.TabControl1.TabIndex = 0
        '
        'MainConnectionAndConfiguration
        '
        Me.MainConnectionAndConfiguration.Controls.Add(Me.Label1)
        Me.MainConnectionAndConfiguration.Controls.Add(Me.txtHost)
        Me.MainConnectionAndConfiguration.Controls.Add(Me.Label2)
        Me.MainConnectionAndConfiguration.Controls.Add(Me.txtUser)
        Me.MainConnectionAndConfiguration.Controls.Add(Me.Label3)
        Me.MainConnectionAndConfiguration.Controls.Add(Me.txtPassword)
        Me.MainConnectionAndConfiguration.Controls.Add(Me.cmdConnect)
        Me.MainConnectionAndConfiguration.Controls.Add(Me.cmdDisConnect)
        Me.MainConnectionAndConfiguration.Controls.Add(Me.cmdLoginSet_Admin)
        Me.MainConnectionAndConfiguration.Controls.Add(Me.cmdLoginSet_Zaldatia)
        Me.MainConnectionAndConfiguration.Controls.Add(Me.GroupBoxInfo)
        Me.MainConnectionAndConfiguration.Controls.Add(Me.GroupBoxInternalNetwork)
        Me.MainConnectionAndConfiguration.Controls.Add(Me.GroupBoxResources)
        Me.MainConnectionAndConfiguration.Controls.Add(Me.GroupBoxMustHave)
        Me.MainConnectionAndConfiguration.Controls.Add(Me.GroupBoxExtra)
        Me.MainConnectionAndConfiguration.Controls.Add(Me.GroupBoxCommands)
        Me.MainConnectionAndConfiguration.Location = New System.Drawing.Point(4, 22)
        Me.MainConnectionAndConfiguration.Name = "MainConnectionAndConfiguration"
        Me.MainConnectionAndConfiguration.Padding = New System.Windows.Forms.Padding(3)
        Me.MainConnectionAndConfiguration.Size = New System.Drawing.Size(992, 604)
        Me.MainConnectionAndConfiguration.TabIndex = 0
        Me.MainConnectionAndConfiguration.Text = "Main Connection And Configuration"
        Me.MainConnectionAndConfiguration.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(8, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(29, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Host"
        '
        'txtHost
        '
        Me.txtHost.Location = New System.Drawing.Point(43, 10)
        Me.txtHost.Name = "txtHost"
        Me.txtHost.Size = New System.Drawing.Size(120, 20)
        Me.txtHost.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(173, 13)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(29, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "User"
        '
        'txtUser
        '
        Me.txtUser.Location = New System.Drawing.Point(208, 10)
        Me.txtUser.Name = "txtUser"
        Me.txtUser.Size = New System.Drawing.Size(100, 20)
        Me.txtUser.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(318, 13)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(30, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Pass"
        '
        'txtPassword
        '
        Me.txtPassword.Location = New System.Drawing.Point(354, 10)
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.Size = New System.Drawing.Size(100, 20)
        Me.txtPassword.TabIndex = 5
        Me.txtPassword.UseSystemPasswordChar = True
        '
        'cmdConnect
        '
        Me.cmdConnect.Location = New System.Drawing.Point(466, 9)
        Me.cmdConnect.Name = "cmdConnect"
        Me.cmdConnect.Size = New System.Drawing.Size(80, 23)
        Me.cmdConnect.TabIndex = 6
        Me.cmdConnect.Text = "Connect"
        Me.cmdConnect.UseVisualStyleBackColor = True
        '
        'cmdDisConnect
        '
        Me.cmdDisConnect.Location = New System.Drawing.Point(551, 9)
        Me.cmdDisConnect.Name = "cmdDisConnect"
        Me.cmdDisConnect.Size = New System.Drawing.Size(80, 23)
        Me.cmdDisConnect.TabIndex = 7
        Me.cmdDisConnect.Text = "Disconnect"
        Me.cmdDisConnect.UseVisualStyleBackColor = True
        '
        'cmdLoginSet_Admin
        '
        Me.cmdLoginSet_Admin.Location = New System.Drawing.Point(641, 9)
        Me.cmdLoginSet_Admin.Name = "cmdLoginSet_Admin"
        Me.cmdLoginSet_Admin.Size = New System.Drawing.Size(80, 23)
        Me.cmdLoginSet_Admin.TabIndex = 8
        Me.cmdLoginSet_Admin.Text = "Admin"
        Me.cmdLoginSet_Admin.UseVisualStyleBackColor = True
        '
        'cmdLoginSet_Zaldatia
        '
        Me.cmdLoginSet_Zaldatia.Location = New System.Drawing.Point(726, 9)
        Me.cmdLoginSet_Zaldatia.Name = "cmdLoginSet_Zaldatia"
        Me.cmdLoginSet_Zaldatia.Size = New System.Drawing.Size(80, 23)
        Me.cmdLoginSet_Zaldatia.TabIndex = 9
        Me.cmdLoginSet_Zaldatia.Text = "Zaldatia"
        Me.cmdLoginSet_Zaldatia.UseVisualStyleBackColor = True
        '
        'GroupBoxInfo
        '
        Me.GroupBoxInfo.Controls.Add(Me.Label4)
        Me.GroupBoxInfo.Controls.Add(Me.txtIdentity)
        Me.GroupBoxInfo.Controls.Add(Me.cmdIdentityRead)
        Me.GroupBoxInfo.Controls.Add(Me.cmdIdentitySave)
        Me.GroupBoxInfo.Controls.Add(Me.lblChangeName)
        Me.GroupBoxInfo.Controls.Add(Me.Label21)
        Me.GroupBoxInfo.Controls.Add(Me.txtInternet_Interface)
        Me.GroupBoxInfo.Controls.Add(Me.cmdInternetRead)
        Me.GroupBoxInfo.Controls.Add(Me.Label13)
        Me.GroupBoxInfo.Controls.Add(Me.txtInternet_IP)
        Me.GroupBoxInfo.Controls.Add(Me.Label19)
        Me.GroupBoxInfo.Controls.Add(Me.txtInternet_Wan_IP)
        Me.GroupBoxInfo.Controls.Add(Me.Label20)
        Me.GroupBoxInfo.Controls.Add(Me.txtInternet_Gate)
        Me.GroupBoxInfo.Controls.Add(Me.Label_IP_Cloud)
        Me.GroupBoxInfo.Controls.Add(Me.lblCloudStatus)
        Me.GroupBoxInfo.Controls.Add(Me.cmdIP_Cloud_Check)
        Me.GroupBoxInfo.Controls.Add(Me.cmdIP_Cloud_Set)
        Me.GroupBoxInfo.Controls.Add(Me.Label22)
        Me.GroupBoxInfo.Controls.Add(Me.txtCloudName)
        Me.GroupBoxInfo.Controls.Add(Me.Label23)
        Me.GroupBoxInfo.Controls.Add(Me.txtCloudEnabled)
        Me.GroupBoxInfo.Controls.Add(Me.chkWanExists)
        Me.GroupBoxInfo.Controls.Add(Me.cmdCheckWAN)
        Me.GroupBoxInfo.Controls.Add(Me.cmdSetWAN)
        Me.GroupBoxInfo.Controls.Add(Me.chkWanHasMembers)
        Me.GroupBoxInfo.Controls.Add(Me.cmdWanCheckMembers)
        Me.GroupBoxInfo.Controls.Add(Me.cmdWanSetMembers)
        Me.GroupBoxInfo.Location = New System.Drawing.Point(6, 40)
        Me.GroupBoxInfo.Name = "GroupBoxInfo"
        Me.GroupBoxInfo.Size = New System.Drawing.Size(340, 312)
        Me.GroupBoxInfo.TabIndex = 10
        Me.GroupBoxInfo.TabStop = False
        Me.GroupBoxInfo.Text = "Info"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(8, 23)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(41, 13)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Identity"
        '
        'txtIdentity
        '
        Me.txtIdentity.Location = New System.Drawing.Point(108, 20)
        Me.txtIdentity.Name = "txtIdentity"
        Me.txtIdentity.Size = New System.Drawing.Size(128, 20)
        Me.txtIdentity.TabIndex = 1
        '
        'cmdIdentityRead
        '
        Me.cmdIdentityRead.Location = New System.Drawing.Point(242, 19)
        Me.cmdIdentityRead.Name = "cmdIdentityRead"
        Me.cmdIdentityRead.Size = New System.Drawing.Size(48, 23)
        Me.cmdIdentityRead.TabIndex = 2
        Me.cmdIdentityRead.Text = "Read"
        Me.cmdIdentityRead.UseVisualStyleBackColor = True
        '
        'cmdIdentitySave
        '
        Me.cmdIdentitySave.Location = New System.Drawing.Point(290, 19)
        Me.cmdIdentitySave.Name = "cmdIdentitySave"
        Me.cmdIdentitySave.Size = New System.Drawing.Size(48, 23)
        Me.cmdIdentitySave.TabIndex = 3
        Me.cmdIdentitySave.Text = "Save"
        Me.cmdIdentitySave.UseVisualStyleBackColor = True
        '
        'lblChangeName
        '
        Me.lblChangeName.AutoSize = True
        Me.lblChangeName.Location = New System.Drawing.Point(108, 49)
        Me.lblChangeName.Name = "lblChangeName"
        Me.lblChangeName.Size = New System.Drawing.Size(70, 13)
        Me.lblChangeName.TabIndex = 4
        Me.lblChangeName.Text = "Change Name"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(8, 75)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(89, 13)
        Me.Label21.TabIndex = 5
        Me.Label21.Text = "Internet Interface"
        '
        'txtInternet_Interface
        '
        Me.txtInternet_Interface.Location = New System.Drawing.Point(108, 72)
        Me.txtInternet_Interface.Name = "txtInternet_Interface"
        Me.txtInternet_Interface.ReadOnly = True
        Me.txtInternet_Interface.Size = New System.Drawing.Size(128, 20)
        Me.txtInternet_Interface.TabIndex = 6
        '
        'cmdInternetRead
        '
        Me.cmdInternetRead.Location = New System.Drawing.Point(242, 71)
        Me.cmdInternetRead.Name = "cmdInternetRead"
        Me.cmdInternetRead.Size = New System.Drawing.Size(48, 23)
        Me.cmdInternetRead.TabIndex = 7
        Me.cmdInternetRead.Text = "Read"
        Me.cmdInternetRead.UseVisualStyleBackColor = True
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(8, 101)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(55, 13)
        Me.Label13.TabIndex = 8
        Me.Label13.Text = "Internet IP"
        '
        'txtInternet_IP
        '
        Me.txtInternet_IP.Location = New System.Drawing.Point(108, 98)
        Me.txtInternet_IP.Name = "txtInternet_IP"
        Me.txtInternet_IP.ReadOnly = True
        Me.txtInternet_IP.Size = New System.Drawing.Size(128, 20)
        Me.txtInternet_IP.TabIndex = 9
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(8, 127)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(45, 13)
        Me.Label19.TabIndex = 10
        Me.Label19.Text = "WAN IP"
        '
        'txtInternet_Wan_IP
        '
        Me.txtInternet_Wan_IP.Location = New System.Drawing.Point(108, 124)
        Me.txtInternet_Wan_IP.Name = "txtInternet_Wan_IP"
        Me.txtInternet_Wan_IP.ReadOnly = True
        Me.txtInternet_Wan_IP.Size = New System.Drawing.Size(128, 20)
        Me.txtInternet_Wan_IP.TabIndex = 11
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(8, 153)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(68, 13)
        Me.Label20.TabIndex = 12
        Me.Label20.Text = "Internet Gate"
        '
        'txtInternet_Gate
        '
        Me.txtInternet_Gate.Location = New System.Drawing.Point(108, 150)
        Me.txtInternet_Gate.Name = "txtInternet_Gate"
        Me.txtInternet_Gate.ReadOnly = True
        Me.txtInternet_Gate.Size = New System.Drawing.Size(128, 20)
        Me.txtInternet_Gate.TabIndex = 13
        '
        'Label_IP_Cloud
        '
        Me.Label_IP_Cloud.BackColor = System.Drawing.Color.LightGray
        Me.Label_IP_Cloud.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label_IP_Cloud.Location = New System.Drawing.Point(8, 176)
        Me.Label_IP_Cloud.Name = "Label_IP_Cloud"
        Me.Label_IP_Cloud.Size = New System.Drawing.Size(96, 21)
        Me.Label_IP_Cloud.TabIndex = 14
        Me.Label_IP_Cloud.Text = "IP Cloud"
        Me.Label_IP_Cloud.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCloudStatus
        '
        Me.lblCloudStatus.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCloudStatus.Location = New System.Drawing.Point(108, 176)
        Me.lblCloudStatus.Name = "lblCloudStatus"
        Me.lblCloudStatus.Size = New System.Drawing.Size(128, 21)
        Me.lblCloudStatus.TabIndex = 15
        Me.lblCloudStatus.Text = "N/A"
        Me.lblCloudStatus.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmdIP_Cloud_Check
        '
        Me.cmdIP_Cloud_Check.Location = New System.Drawing.Point(242, 175)
        Me.cmdIP_Cloud_Check.Name = "cmdIP_Cloud_Check"
        Me.cmdIP_Cloud_Check.Size = New System.Drawing.Size(48, 23)
        Me.cmdIP_Cloud_Check.TabIndex = 16
        Me.cmdIP_Cloud_Check.Text = "Check"
        Me.cmdIP_Cloud_Check.UseVisualStyleBackColor = True
        '
        'cmdIP_Cloud_Set
        '
        Me.cmdIP_Cloud_Set.Location = New System.Drawing.Point(290, 175)
        Me.cmdIP_Cloud_Set.Name = "cmdIP_Cloud_Set"
        Me.cmdIP_Cloud_Set.Size = New System.Drawing.Size(48, 23)
        Me.cmdIP_Cloud_Set.TabIndex = 17
        Me.cmdIP_Cloud_Set.Text = "Set"
        Me.cmdIP_Cloud_Set.UseVisualStyleBackColor = True
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(8, 205)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(64, 13)
        Me.Label22.TabIndex = 18
        Me.Label22.Text = "Cloud Name"
        '
        'txtCloudName
        '
        Me.txtCloudName.Location = New System.Drawing.Point(108, 202)
        Me.txtCloudName.Name = "txtCloudName"
        Me.txtCloudName.ReadOnly = True
        Me.txtCloudName.Size = New System.Drawing.Size(224, 20)
        Me.txtCloudName.TabIndex = 19
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(8, 231)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(73, 13)
        Me.Label23.TabIndex = 20
        Me.Label23.Text = "Cloud Enabled"
        '
        'txtCloudEnabled
        '
        Me.txtCloudEnabled.Location = New System.Drawing.Point(108, 228)
        Me.txtCloudEnabled.Name = "txtCloudEnabled"
        Me.txtCloudEnabled.ReadOnly = True
        Me.txtCloudEnabled.Size = New System.Drawing.Size(128, 20)
        Me.txtCloudEnabled.TabIndex = 21
        '
        'chkWanExists
        '
        Me.chkWanExists.Location = New System.Drawing.Point(8, 254)
        Me.chkWanExists.Name = "chkWanExists"
        Me.chkWanExists.Size = New System.Drawing.Size(226, 21)
        Me.chkWanExists.TabIndex = 22
        Me.chkWanExists.Text = "WAN Exists"
        Me.chkWanExists.UseVisualStyleBackColor = True
        '
        'cmdCheckWAN
        '
        Me.cmdCheckWAN.Location = New System.Drawing.Point(242, 253)
        Me.cmdCheckWAN.Name = "cmdCheckWAN"
        Me.cmdCheckWAN.Size = New System.Drawing.Size(48, 23)
        Me.cmdCheckWAN.TabIndex = 23
        Me.cmdCheckWAN.Text = "Check"
        Me.cmdCheckWAN.UseVisualStyleBackColor = True
        '
        'cmdSetWAN
        '
        Me.cmdSetWAN.Location = New System.Drawing.Point(290, 253)
        Me.cmdSetWAN.Name = "cmdSetWAN"
        Me.cmdSetWAN.Size = New System.Drawing.Size(48, 23)
        Me.cmdSetWAN.TabIndex = 24
        Me.cmdSetWAN.Text = "Set"
        Me.cmdSetWAN.UseVisualStyleBackColor = True
        '
        'chkWanHasMembers
        '
        Me.chkWanHasMembers.Location = New System.Drawing.Point(8, 280)
        Me.chkWanHasMembers.Name = "chkWanHasMembers"
        Me.chkWanHasMembers.Size = New System.Drawing.Size(226, 21)
        Me.chkWanHasMembers.TabIndex = 25
        Me.chkWanHasMembers.Text = "WAN Has Members"
        Me.chkWanHasMembers.UseVisualStyleBackColor = True
        '
        'cmdWanCheckMembers
        '
        Me.cmdWanCheckMembers.Location = New System.Drawing.Point(242, 279)
        Me.cmdWanCheckMembers.Name = "cmdWanCheckMembers"
        Me.cmdWanCheckMembers.Size = New System.Drawing.Size(48, 23)
        Me.cmdWanCheckMembers.TabIndex = 26
        Me.cmdWanCheckMembers.Text = "Check"
        Me.cmdWanCheckMembers.UseVisualStyleBackColor = True
        '
        'cmdWanSetMembers
        '
        Me.cmdWanSetMembers.Location = New System.Drawing.Point(290, 279)
        Me.cmdWanSetMembers.Name = "cmdWanSetMembers"
        Me.cmdWanSetMembers.Size = New System.Drawing.Size(48, 23)
        Me.cmdWanSetMembers.TabIndex = 27
        Me.cmdWanSetMembers.Text = "Set"
        Me.cmdWanSetMembers.UseVisualStyleBackColor = True
        '
        'GroupBoxInternalNetwork
        '
        Me.GroupBoxInternalNetwork.Controls.Add(Me.Label5)
        Me.GroupBoxInternalNetwork.Controls.Add(Me.txtInternal_IP)
        Me.GroupBoxInternalNetwork.Controls.Add(Me.cmdInternalIP_Get)
        Me.GroupBoxInternalNetwork.Controls.Add(Me.cmdInternalIP_Change)
        Me.GroupBoxInternalNetwork.Controls.Add(Me.Label6)
        Me.GroupBoxInternalNetwork.Controls.Add(Me.txtDhcpStart)
        Me.GroupBoxInternalNetwork.Controls.Add(Me.txtDhcpStop)
        Me.GroupBoxInternalNetwork.Controls.Add(Me.cmdNetworkRead)
        Me.GroupBoxInternalNetwork.Controls.Add(Me.cmdNetworkSave)
        Me.GroupBoxInternalNetwork.Location = New System.Drawing.Point(6, 358)
        Me.GroupBoxInternalNetwork.Name = "GroupBoxInternalNetwork"
        Me.GroupBoxInternalNetwork.Size = New System.Drawing.Size(340, 104)
        Me.GroupBoxInternalNetwork.TabIndex = 11
        Me.GroupBoxInternalNetwork.TabStop = False
        Me.GroupBoxInternalNetwork.Text = "Internal Network"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(8, 23)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(56, 13)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "Internal IP"
        '
        'txtInternal_IP
        '
        Me.txtInternal_IP.Location = New System.Drawing.Point(108, 20)
        Me.txtInternal_IP.Name = "txtInternal_IP"
        Me.txtInternal_IP.ReadOnly = True
        Me.txtInternal_IP.Size = New System.Drawing.Size(128, 20)
        Me.txtInternal_IP.TabIndex = 1
        '
        'cmdInternalIP_Get
        '
        Me.cmdInternalIP_Get.Location = New System.Drawing.Point(242, 19)
        Me.cmdInternalIP_Get.Name = "cmdInternalIP_Get"
        Me.cmdInternalIP_Get.Size = New System.Drawing.Size(48, 23)
        Me.cmdInternalIP_Get.TabIndex = 2
        Me.cmdInternalIP_Get.Text = "Get"
        Me.cmdInternalIP_Get.UseVisualStyleBackColor = True
        '
        'cmdInternalIP_Change
        '
        Me.cmdInternalIP_Change.Location = New System.Drawing.Point(290, 19)
        Me.cmdInternalIP_Change.Name = "cmdInternalIP_Change"
        Me.cmdInternalIP_Change.Size = New System.Drawing.Size(48, 23)
        Me.cmdInternalIP_Change.TabIndex = 3
        Me.cmdInternalIP_Change.Text = "Change"
        Me.cmdInternalIP_Change.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(8, 49)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(76, 13)
        Me.Label6.TabIndex = 4
        Me.Label6.Text = "DHCP From/To"
        '
        'txtDhcpStart
        '
        Me.txtDhcpStart.Location = New System.Drawing.Point(108, 46)
        Me.txtDhcpStart.Name = "txtDhcpStart"
        Me.txtDhcpStart.Size = New System.Drawing.Size(110, 20)
        Me.txtDhcpStart.TabIndex = 5
        '
        'txtDhcpStop
        '
        Me.txtDhcpStop.Location = New System.Drawing.Point(228, 46)
        Me.txtDhcpStop.Name = "txtDhcpStop"
        Me.txtDhcpStop.Size = New System.Drawing.Size(110, 20)
        Me.txtDhcpStop.TabIndex = 6
        '
        'cmdNetworkRead
        '
        Me.cmdNetworkRead.Location = New System.Drawing.Point(242, 71)
        Me.cmdNetworkRead.Name = "cmdNetworkRead"
        Me.cmdNetworkRead.Size = New System.Drawing.Size(48, 23)
        Me.cmdNetworkRead.TabIndex = 7
        Me.cmdNetworkRead.Text = "Read"
        Me.cmdNetworkRead.UseVisualStyleBackColor = True
        '
        'cmdNetworkSave
        '
        Me.cmdNetworkSave.Location = New System.Drawing.Point(290, 71)
        Me.cmdNetworkSave.Name = "cmdNetworkSave"
        Me.cmdNetworkSave.Size = New System.Drawing.Size(48, 23)
        Me.cmdNetworkSave.TabIndex = 8
        Me.cmdNetworkSave.Text = "Save"
        Me.cmdNetworkSave.UseVisualStyleBackColor = True
        '
        'GroupBoxResources
        '
        Me.GroupBoxResources.Controls.Add(Me.chkResource_Activate)
        Me.GroupBoxResources.Controls.Add(Me.cmdFixClock)
        Me.GroupBoxResources.Controls.Add(Me.Label7)
        Me.GroupBoxResources.Controls.Add(Me.txtUpTime)
        Me.GroupBoxResources.Controls.Add(Me.Label8)
        Me.GroupBoxResources.Controls.Add(Me.txtFreeMemory)
        Me.GroupBoxResources.Controls.Add(Me.ProgressBarFreeMemory)
        Me.GroupBoxResources.Controls.Add(Me.Label9)
        Me.GroupBoxResources.Controls.Add(Me.txtTotalMemory)
        Me.GroupBoxResources.Controls.Add(Me.Label12)
        Me.GroupBoxResources.Controls.Add(Me.txtCpu)
        Me.GroupBoxResources.Controls.Add(Me.Label11)
        Me.GroupBoxResources.Controls.Add(Me.txtCpuFrequency)
        Me.GroupBoxResources.Controls.Add(Me.Label10)
        Me.GroupBoxResources.Controls.Add(Me.txtCpuLoad)
        Me.GroupBoxResources.Controls.Add(Me.ProgressBarCPU)
        Me.GroupBoxResources.Controls.Add(Me.Label18)
        Me.GroupBoxResources.Controls.Add(Me.txtFreeHDD)
        Me.GroupBoxResources.Controls.Add(Me.Label17)
        Me.GroupBoxResources.Controls.Add(Me.txtTotalHDD)
        Me.GroupBoxResources.Controls.Add(Me.Label16)
        Me.GroupBoxResources.Controls.Add(Me.txtArchitecture)
        Me.GroupBoxResources.Controls.Add(Me.Label15)
        Me.GroupBoxResources.Controls.Add(Me.txtBoardName)
        Me.GroupBoxResources.Controls.Add(Me.Label14)
        Me.GroupBoxResources.Controls.Add(Me.txtVersion)
        Me.GroupBoxResources.Location = New System.Drawing.Point(352, 40)
        Me.GroupBoxResources.Name = "GroupBoxResources"
        Me.GroupBoxResources.Size = New System.Drawing.Size(300, 338)
        Me.GroupBoxResources.TabIndex = 12
        Me.GroupBoxResources.TabStop = False
        Me.GroupBoxResources.Text = "Resources"
        '
        'chkResource_Activate
        '
        Me.chkResource_Activate.Location = New System.Drawing.Point(8, 20)
        Me.chkResource_Activate.Name = "chkResource_Activate"
        Me.chkResource_Activate.Size = New System.Drawing.Size(90, 21)
        Me.chkResource_Activate.TabIndex = 0
        Me.chkResource_Activate.Text = "Activate"
        Me.chkResource_Activate.UseVisualStyleBackColor = True
        '
        'cmdFixClock
        '
        Me.cmdFixClock.Location = New System.Drawing.Point(200, 19)
        Me.cmdFixClock.Name = "cmdFixClock"
        Me.cmdFixClock.Size = New System.Drawing.Size(90, 23)
        Me.cmdFixClock.TabIndex = 1
        Me.cmdFixClock.Text = "Fix Clock"
        Me.cmdFixClock.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(8, 49)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(36, 13)
        Me.Label7.TabIndex = 2
        Me.Label7.Text = "Uptime"
        '
        'txtUpTime
        '
        Me.txtUpTime.Location = New System.Drawing.Point(108, 46)
        Me.txtUpTime.Name = "txtUpTime"
        Me.txtUpTime.ReadOnly = True
        Me.txtUpTime.Size = New System.Drawing.Size(182, 20)
        Me.txtUpTime.TabIndex = 3
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(8, 75)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(66, 13)
        Me.Label8.TabIndex = 4
        Me.Label8.Text = "Free Memory"
        '
        'txtFreeMemory
        '
        Me.txtFreeMemory.Location = New System.Drawing.Point(108, 72)
        Me.txtFreeMemory.Name = "txtFreeMemory"
        Me.txtFreeMemory.ReadOnly = True
        Me.txtFreeMemory.Size = New System.Drawing.Size(88, 20)
        Me.txtFreeMemory.TabIndex = 5
        '
        'ProgressBarFreeMemory
        '
        Me.ProgressBarFreeMemory.Location = New System.Drawing.Point(200, 72)
        Me.ProgressBarFreeMemory.Name = "ProgressBarFreeMemory"
        Me.ProgressBarFreeMemory.Size = New System.Drawing.Size(90, 20)
        Me.ProgressBarFreeMemory.TabIndex = 6
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(8, 101)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(72, 13)
        Me.Label9.TabIndex = 7
        Me.Label9.Text = "Total Memory"
        '
        'txtTotalMemory
        '
        Me.txtTotalMemory.Location = New System.Drawing.Point(108, 98)
        Me.txtTotalMemory.Name = "txtTotalMemory"
        Me.txtTotalMemory.ReadOnly = True
        Me.txtTotalMemory.Size = New System.Drawing.Size(182, 20)
        Me.txtTotalMemory.TabIndex = 8
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(8, 127)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(18, 13)
        Me.Label12.TabIndex = 9
        Me.Label12.Text = "CPU"
        '
        'txtCpu
        '
        Me.txtCpu.Location = New System.Drawing.Point(108, 124)
        Me.txtCpu.Name = "txtCpu"
        Me.txtCpu.ReadOnly = True
        Me.txtCpu.Size = New System.Drawing.Size(182, 20)
        Me.txtCpu.TabIndex = 10
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(8, 153)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(78, 13)
        Me.Label11.TabIndex = 11
        Me.Label11.Text = "CPU Frequency"
        '
        'txtCpuFrequency
        '
        Me.txtCpuFrequency.Location = New System.Drawing.Point(108, 150)
        Me.txtCpuFrequency.Name = "txtCpuFrequency"
        Me.txtCpuFrequency.ReadOnly = True
        Me.txtCpuFrequency.Size = New System.Drawing.Size(182, 20)
        Me.txtCpuFrequency.TabIndex = 12
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(8, 179)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(48, 13)
        Me.Label10.TabIndex = 13
        Me.Label10.Text = "CPU Load"
        '
        'txtCpuLoad
        '
        Me.txtCpuLoad.Location = New System.Drawing.Point(108, 176)
        Me.txtCpuLoad.Name = "txtCpuLoad"
        Me.txtCpuLoad.ReadOnly = True
        Me.txtCpuLoad.Size = New System.Drawing.Size(88, 20)
        Me.txtCpuLoad.TabIndex = 14
        '
        'ProgressBarCPU
        '
        Me.ProgressBarCPU.Location = New System.Drawing.Point(200, 176)
        Me.ProgressBarCPU.Name = "ProgressBarCPU"
        Me.ProgressBarCPU.Size = New System.Drawing.Size(90, 20)
        Me.ProgressBarCPU.TabIndex = 15
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(8, 205)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(48, 13)
        Me.Label18.TabIndex = 16
        Me.Label18.Text = "Free HDD"
        '
        'txtFreeHDD
        '
        Me.txtFreeHDD.Location = New System.Drawing.Point(108, 202)
        Me.txtFreeHDD.Name = "txtFreeHDD"
        Me.txtFreeHDD.ReadOnly = True
        Me.txtFreeHDD.Size = New System.Drawing.Size(182, 20)
        Me.txtFreeHDD.TabIndex = 17
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(8, 231)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(54, 13)
        Me.Label17.TabIndex = 18
        Me.Label17.Text = "Total HDD"
        '
        'txtTotalHDD
        '
        Me.txtTotalHDD.Location = New System.Drawing.Point(108, 228)
        Me.txtTotalHDD.Name = "txtTotalHDD"
        Me.txtTotalHDD.ReadOnly = True
        Me.txtTotalHDD.Size = New System.Drawing.Size(182, 20)
        Me.txtTotalHDD.TabIndex = 19
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(8, 257)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(72, 13)
        Me.Label16.TabIndex = 20
        Me.Label16.Text = "Architecture"
        '
        'txtArchitecture
        '
        Me.txtArchitecture.Location = New System.Drawing.Point(108, 254)
        Me.txtArchitecture.Name = "txtArchitecture"
        Me.txtArchitecture.ReadOnly = True
        Me.txtArchitecture.Size = New System.Drawing.Size(182, 20)
        Me.txtArchitecture.TabIndex = 21
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(8, 283)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(60, 13)
        Me.Label15.TabIndex = 22
        Me.Label15.Text = "Board Name"
        '
        'txtBoardName
        '
        Me.txtBoardName.Location = New System.Drawing.Point(108, 280)
        Me.txtBoardName.Name = "txtBoardName"
        Me.txtBoardName.ReadOnly = True
        Me.txtBoardName.Size = New System.Drawing.Size(182, 20)
        Me.txtBoardName.TabIndex = 23
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(8, 309)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(42, 13)
        Me.Label14.TabIndex = 24
        Me.Label14.Text = "Version"
        '
        'txtVersion
        '
        Me.txtVersion.Location = New System.Drawing.Point(108, 306)
        Me.txtVersion.Name = "txtVersion"
        Me.txtVersion.ReadOnly = True
        Me.txtVersion.Size = New System.Drawing.Size(182, 20)
        Me.txtVersion.TabIndex = 25
        '
        'GroupBoxMustHave
        '
        Me.GroupBoxMustHave.Controls.Add(Me.Label_AutoUpgrade)
        Me.GroupBoxMustHave.Controls.Add(Me.cmdAutoUpgrade_Check)
        Me.GroupBoxMustHave.Controls.Add(Me.cmdAutoUpgrade_Set)
        Me.GroupBoxMustHave.Controls.Add(Me.cmdAutoUpgrade_Run)
        Me.GroupBoxMustHave.Controls.Add(Me.Label_BackupAndFtp)
        Me.GroupBoxMustHave.Controls.Add(Me.cmdBackupAndFtp_Check)
        Me.GroupBoxMustHave.Controls.Add(Me.cmdBackupAndFtp_Set)
        Me.GroupBoxMustHave.Controls.Add(Me.cmdBackupAndFtp_Run)
        Me.GroupBoxMustHave.Controls.Add(Me.Label_BackupAndEmail)
        Me.GroupBoxMustHave.Controls.Add(Me.cmdBackupAndEmail_Check)
        Me.GroupBoxMustHave.Controls.Add(Me.cmdBackupAndEmail_Set)
        Me.GroupBoxMustHave.Controls.Add(Me.cmdBackupAndEmail_Run)
        Me.GroupBoxMustHave.Controls.Add(Me.Label_SetEmail)
        Me.GroupBoxMustHave.Controls.Add(Me.cmdEmail_Check)
        Me.GroupBoxMustHave.Controls.Add(Me.cmdEmail_Set)
        Me.GroupBoxMustHave.Controls.Add(Me.Label_FirewallRules)
        Me.GroupBoxMustHave.Controls.Add(Me.cmdFirewallRules_Check)
        Me.GroupBoxMustHave.Controls.Add(Me.cmdFirewallRules_Set)
        Me.GroupBoxMustHave.Controls.Add(Me.Label_Block_DNS_Request_From_WAN)
        Me.GroupBoxMustHave.Controls.Add(Me.cmdBlockDnsRequestFromWan_Check)
        Me.GroupBoxMustHave.Controls.Add(Me.cmdBlockDnsRequestFromWan_Set)
        Me.GroupBoxMustHave.Controls.Add(Me.Label_BlockWinbox)
        Me.GroupBoxMustHave.Controls.Add(Me.cmdBlockWinbox_Check)
        Me.GroupBoxMustHave.Controls.Add(Me.cmdBlockWinbox_Set)
        Me.GroupBoxMustHave.Controls.Add(Me.Label_IP_Services)
        Me.GroupBoxMustHave.Controls.Add(Me.cmdIP_Services_Check)
        Me.GroupBoxMustHave.Controls.Add(Me.cmdIP_Services_Set)
        Me.GroupBoxMustHave.Location = New System.Drawing.Point(660, 40)
        Me.GroupBoxMustHave.Name = "GroupBoxMustHave"
        Me.GroupBoxMustHave.Size = New System.Drawing.Size(320, 240)
        Me.GroupBoxMustHave.TabIndex = 13
        Me.GroupBoxMustHave.TabStop = False
        Me.GroupBoxMustHave.Text = "Must Have"
        '
        'Label_AutoUpgrade
        '
        Me.Label_AutoUpgrade.BackColor = System.Drawing.Color.LightGray
        Me.Label_AutoUpgrade.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label_AutoUpgrade.Location = New System.Drawing.Point(8, 20)
        Me.Label_AutoUpgrade.Name = "Label_AutoUpgrade"
        Me.Label_AutoUpgrade.Size = New System.Drawing.Size(150, 21)
        Me.Label_AutoUpgrade.TabIndex = 0
        Me.Label_AutoUpgrade.Text = "Auto Upgrade"
        Me.Label_AutoUpgrade.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmdAutoUpgrade_Check
        '
        Me.cmdAutoUpgrade_Check.Location = New System.Drawing.Point(162, 19)
        Me.cmdAutoUpgrade_Check.Name = "cmdAutoUpgrade_Check"
        Me.cmdAutoUpgrade_Check.Size = New System.Drawing.Size(48, 23)
        Me.cmdAutoUpgrade_Check.TabIndex = 1
        Me.cmdAutoUpgrade_Check.Text = "Check"
        Me.cmdAutoUpgrade_Check.UseVisualStyleBackColor = True
        '
        'cmdAutoUpgrade_Set
        '
        Me.cmdAutoUpgrade_Set.Location = New System.Drawing.Point(212, 19)
        Me.cmdAutoUpgrade_Set.Name = "cmdAutoUpgrade_Set"
        Me.cmdAutoUpgrade_Set.Size = New System.Drawing.Size(48, 23)
        Me.cmdAutoUpgrade_Set.TabIndex = 2
        Me.cmdAutoUpgrade_Set.Text = "Set"
        Me.cmdAutoUpgrade_Set.UseVisualStyleBackColor = True
        '
        'cmdAutoUpgrade_Run
        '
        Me.cmdAutoUpgrade_Run.Location = New System.Drawing.Point(262, 19)
        Me.cmdAutoUpgrade_Run.Name = "cmdAutoUpgrade_Run"
        Me.cmdAutoUpgrade_Run.Size = New System.Drawing.Size(48, 23)
        Me.cmdAutoUpgrade_Run.TabIndex = 3
        Me.cmdAutoUpgrade_Run.Text = "Run"
        Me.cmdAutoUpgrade_Run.UseVisualStyleBackColor = True
        '
        'Label_BackupAndFtp
        '
        Me.Label_BackupAndFtp.BackColor = System.Drawing.Color.LightGray
        Me.Label_BackupAndFtp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label_BackupAndFtp.Location = New System.Drawing.Point(8, 47)
        Me.Label_BackupAndFtp.Name = "Label_BackupAndFtp"
        Me.Label_BackupAndFtp.Size = New System.Drawing.Size(150, 21)
        Me.Label_BackupAndFtp.TabIndex = 4
        Me.Label_BackupAndFtp.Text = "Backup And FTP"
        Me.Label_BackupAndFtp.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmdBackupAndFtp_Check
        '
        Me.cmdBackupAndFtp_Check.Location = New System.Drawing.Point(162, 46)
        Me.cmdBackupAndFtp_Check.Name = "cmdBackupAndFtp_Check"
        Me.cmdBackupAndFtp_Check.Size = New System.Drawing.Size(48, 23)
        Me.cmdBackupAndFtp_Check.TabIndex = 5
        Me.cmdBackupAndFtp_Check.Text = "Check"
        Me.cmdBackupAndFtp_Check.UseVisualStyleBackColor = True
        '
        'cmdBackupAndFtp_Set
        '
        Me.cmdBackupAndFtp_Set.Location = New System.Drawing.Point(212, 46)
        Me.cmdBackupAndFtp_Set.Name = "cmdBackupAndFtp_Set"
        Me.cmdBackupAndFtp_Set.Size = New System.Drawing.Size(48, 23)
        Me.cmdBackupAndFtp_Set.TabIndex = 6
        Me.cmdBackupAndFtp_Set.Text = "Set"
        Me.cmdBackupAndFtp_Set.UseVisualStyleBackColor = True
        '
        'cmdBackupAndFtp_Run
        '
        Me.cmdBackupAndFtp_Run.Location = New System.Drawing.Point(262, 46)
        Me.cmdBackupAndFtp_Run.Name = "cmdBackupAndFtp_Run"
        Me.cmdBackupAndFtp_Run.Size = New System.Drawing.Size(48, 23)
        Me.cmdBackupAndFtp_Run.TabIndex = 7
        Me.cmdBackupAndFtp_Run.Text = "Run"
        Me.cmdBackupAndFtp_Run.UseVisualStyleBackColor = True
        '
        'Label_BackupAndEmail
        '
        Me.Label_BackupAndEmail.BackColor = System.Drawing.Color.LightGray
        Me.Label_BackupAndEmail.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label_BackupAndEmail.Location = New System.Drawing.Point(8, 74)
        Me.Label_BackupAndEmail.Name = "Label_BackupAndEmail"
        Me.Label_BackupAndEmail.Size = New System.Drawing.Size(150, 21)
        Me.Label_BackupAndEmail.TabIndex = 8
        Me.Label_BackupAndEmail.Text = "Backup And Email"
        Me.Label_BackupAndEmail.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmdBackupAndEmail_Check
        '
        Me.cmdBackupAndEmail_Check.Location = New System.Drawing.Point(162, 73)
        Me.cmdBackupAndEmail_Check.Name = "cmdBackupAndEmail_Check"
        Me.cmdBackupAndEmail_Check.Size = New System.Drawing.Size(48, 23)
        Me.cmdBackupAndEmail_Check.TabIndex = 9
        Me.cmdBackupAndEmail_Check.Text = "Check"
        Me.cmdBackupAndEmail_Check.UseVisualStyleBackColor = True
        '
        'cmdBackupAndEmail_Set
        '
        Me.cmdBackupAndEmail_Set.Location = New System.Drawing.Point(212, 73)
        Me.cmdBackupAndEmail_Set.Name = "cmdBackupAndEmail_Set"
        Me.cmdBackupAndEmail_Set.Size = New System.Drawing.Size(48, 23)
        Me.cmdBackupAndEmail_Set.TabIndex = 10
        Me.cmdBackupAndEmail_Set.Text = "Set"
        Me.cmdBackupAndEmail_Set.UseVisualStyleBackColor = True
        '
        'cmdBackupAndEmail_Run
        '
        Me.cmdBackupAndEmail_Run.Location = New System.Drawing.Point(262, 73)
        Me.cmdBackupAndEmail_Run.Name = "cmdBackupAndEmail_Run"
        Me.cmdBackupAndEmail_Run.Size = New System.Drawing.Size(48, 23)
        Me.cmdBackupAndEmail_Run.TabIndex = 11
        Me.cmdBackupAndEmail_Run.Text = "Run"
        Me.cmdBackupAndEmail_Run.UseVisualStyleBackColor = True
        '
        'Label_SetEmail
        '
        Me.Label_SetEmail.BackColor = System.Drawing.Color.LightGray
        Me.Label_SetEmail.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label_SetEmail.Location = New System.Drawing.Point(8, 101)
        Me.Label_SetEmail.Name = "Label_SetEmail"
        Me.Label_SetEmail.Size = New System.Drawing.Size(150, 21)
        Me.Label_SetEmail.TabIndex = 12
        Me.Label_SetEmail.Text = "Set Email"
        Me.Label_SetEmail.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmdEmail_Check
        '
        Me.cmdEmail_Check.Location = New System.Drawing.Point(162, 100)
        Me.cmdEmail_Check.Name = "cmdEmail_Check"
        Me.cmdEmail_Check.Size = New System.Drawing.Size(48, 23)
        Me.cmdEmail_Check.TabIndex = 13
        Me.cmdEmail_Check.Text = "Check"
        Me.cmdEmail_Check.UseVisualStyleBackColor = True
        '
        'cmdEmail_Set
        '
        Me.cmdEmail_Set.Location = New System.Drawing.Point(212, 100)
        Me.cmdEmail_Set.Name = "cmdEmail_Set"
        Me.cmdEmail_Set.Size = New System.Drawing.Size(48, 23)
        Me.cmdEmail_Set.TabIndex = 14
        Me.cmdEmail_Set.Text = "Set"
        Me.cmdEmail_Set.UseVisualStyleBackColor = True
        '
        'Label_FirewallRules
        '
        Me.Label_FirewallRules.BackColor = System.Drawing.Color.LightGray
        Me.Label_FirewallRules.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label_FirewallRules.Location = New System.Drawing.Point(8, 128)
        Me.Label_FirewallRules.Name = "Label_FirewallRules"
        Me.Label_FirewallRules.Size = New System.Drawing.Size(150, 21)
        Me.Label_FirewallRules.TabIndex = 15
        Me.Label_FirewallRules.Text = "Firewall Rules"
        Me.Label_FirewallRules.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmdFirewallRules_Check
        '
        Me.cmdFirewallRules_Check.Location = New System.Drawing.Point(162, 127)
        Me.cmdFirewallRules_Check.Name = "cmdFirewallRules_Check"
        Me.cmdFirewallRules_Check.Size = New System.Drawing.Size(48, 23)
        Me.cmdFirewallRules_Check.TabIndex = 16
        Me.cmdFirewallRules_Check.Text = "Check"
        Me.cmdFirewallRules_Check.UseVisualStyleBackColor = True
        '
        'cmdFirewallRules_Set
        '
        Me.cmdFirewallRules_Set.Location = New System.Drawing.Point(212, 127)
        Me.cmdFirewallRules_Set.Name = "cmdFirewallRules_Set"
        Me.cmdFirewallRules_Set.Size = New System.Drawing.Size(48, 23)
        Me.cmdFirewallRules_Set.TabIndex = 17
        Me.cmdFirewallRules_Set.Text = "Set"
        Me.cmdFirewallRules_Set.UseVisualStyleBackColor = True
        '
        'Label_Block_DNS_Request_From_WAN
        '
        Me.Label_Block_DNS_Request_From_WAN.BackColor = System.Drawing.Color.LightGray
        Me.Label_Block_DNS_Request_From_WAN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label_Block_DNS_Request_From_WAN.Location = New System.Drawing.Point(8, 155)
        Me.Label_Block_DNS_Request_From_WAN.Name = "Label_Block_DNS_Request_From_WAN"
        Me.Label_Block_DNS_Request_From_WAN.Size = New System.Drawing.Size(150, 21)
        Me.Label_Block_DNS_Request_From_WAN.TabIndex = 18
        Me.Label_Block_DNS_Request_From_WAN.Text = "Block DNS Request From WAN"
        Me.Label_Block_DNS_Request_From_WAN.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmdBlockDnsRequestFromWan_Check
        '
        Me.cmdBlockDnsRequestFromWan_Check.Location = New System.Drawing.Point(162, 154)
        Me.cmdBlockDnsRequestFromWan_Check.Name = "cmdBlockDnsRequestFromWan_Check"
        Me.cmdBlockDnsRequestFromWan_Check.Size = New System.Drawing.Size(48, 23)
        Me.cmdBlockDnsRequestFromWan_Check.TabIndex = 19
        Me.cmdBlockDnsRequestFromWan_Check.Text = "Check"
        Me.cmdBlockDnsRequestFromWan_Check.UseVisualStyleBackColor = True
        '
        'cmdBlockDnsRequestFromWan_Set
        '
        Me.cmdBlockDnsRequestFromWan_Set.Location = New System.Drawing.Point(212, 154)
        Me.cmdBlockDnsRequestFromWan_Set.Name = "cmdBlockDnsRequestFromWan_Set"
        Me.cmdBlockDnsRequestFromWan_Set.Size = New System.Drawing.Size(48, 23)
        Me.cmdBlockDnsRequestFromWan_Set.TabIndex = 20
        Me.cmdBlockDnsRequestFromWan_Set.Text = "Set"
        Me.cmdBlockDnsRequestFromWan_Set.UseVisualStyleBackColor = True
        '
        'Label_BlockWinbox
        '
        Me.Label_BlockWinbox.BackColor = System.Drawing.Color.LightGray
        Me.Label_BlockWinbox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label_BlockWinbox.Location = New System.Drawing.Point(8, 182)
        Me.Label_BlockWinbox.Name = "Label_BlockWinbox"
        Me.Label_BlockWinbox.Size = New System.Drawing.Size(150, 21)
        Me.Label_BlockWinbox.TabIndex = 21
        Me.Label_BlockWinbox.Text = "Block Winbox"
        Me.Label_BlockWinbox.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmdBlockWinbox_Check
        '
        Me.cmdBlockWinbox_Check.Location = New System.Drawing.Point(162, 181)
        Me.cmdBlockWinbox_Check.Name = "cmdBlockWinbox_Check"
        Me.cmdBlockWinbox_Check.Size = New System.Drawing.Size(48, 23)
        Me.cmdBlockWinbox_Check.TabIndex = 22
        Me.cmdBlockWinbox_Check.Text = "Check"
        Me.cmdBlockWinbox_Check.UseVisualStyleBackColor = True
        '
        'cmdBlockWinbox_Set
        '
        Me.cmdBlockWinbox_Set.Location = New System.Drawing.Point(212, 181)
        Me.cmdBlockWinbox_Set.Name = "cmdBlockWinbox_Set"
        Me.cmdBlockWinbox_Set.Size = New System.Drawing.Size(48, 23)
        Me.cmdBlockWinbox_Set.TabIndex = 23
        Me.cmdBlockWinbox_Set.Text = "Set"
        Me.cmdBlockWinbox_Set.UseVisualStyleBackColor = True
        '
        'Label_IP_Services
        '
        Me.Label_IP_Services.BackColor = System.Drawing.Color.LightGray
        Me.Label_IP_Services.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label_IP_Services.Location = New System.Drawing.Point(8, 209)
        Me.Label_IP_Services.Name = "Label_IP_Services"
        Me.Label_IP_Services.Size = New System.Drawing.Size(150, 21)
        Me.Label_IP_Services.TabIndex = 24
        Me.Label_IP_Services.Text = "IP Services"
        Me.Label_IP_Services.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmdIP_Services_Check
        '
        Me.cmdIP_Services_Check.Location = New System.Drawing.Point(162, 208)
        Me.cmdIP_Services_Check.Name = "cmdIP_Services_Check"
        Me.cmdIP_Services_Check.Size = New System.Drawing.Size(48, 23)
        Me.cmdIP_Services_Check.TabIndex = 25
        Me.cmdIP_Services_Check.Text = "Check"
        Me.cmdIP_Services_Check.UseVisualStyleBackColor = True
        '
        'cmdIP_Services_Set
        '
        Me.cmdIP_Services_Set.Location = New System.Drawing.Point(212, 208)
        Me.cmdIP_Services_Set.Name = "cmdIP_Services_Set"
        Me.cmdIP_Services_Set.Size = New System.Drawing.Size(48, 23)
        Me.cmdIP_Services_Set.TabIndex = 26
        Me.cmdIP_Services_Set.Text = "Set"
        Me.cmdIP_Services_Set.UseVisualStyleBackColor = True
        '
        'GroupBoxExtra
        '
        Me.GroupBoxExtra.Controls.Add(Me.Label_EnableVPN)
        Me.GroupBoxExtra.Controls.Add(Me.cmdEnableVpnIn_Check)
        Me.GroupBoxExtra.Controls.Add(Me.cmdEnableVpnIn_Set)
        Me.GroupBoxExtra.Controls.Add(Me.Label_QOS)
        Me.GroupBoxExtra.Controls.Add(Me.cmdQOS_Check)
        Me.GroupBoxExtra.Controls.Add(Me.cmdQOS_Set)
        Me.GroupBoxExtra.Controls.Add(Me.Label_UpdateGoodPlaces)
        Me.GroupBoxExtra.Controls.Add(Me.cmdUpdateGoodPlaces_Check)
        Me.GroupBoxExtra.Controls.Add(Me.cmdUpdateGoodPlaces_Set)
        Me.GroupBoxExtra.Controls.Add(Me.cmdUpdateGoodPlaces_Run)
        Me.GroupBoxExtra.Controls.Add(Me.Label_ZaldatiaUser)
        Me.GroupBoxExtra.Controls.Add(Me.cmdZaldatiaUserCheck)
        Me.GroupBoxExtra.Controls.Add(Me.cmdZaldatiaUserSet)
        Me.GroupBoxExtra.Controls.Add(Me.lblZaldatiaUserID)
        Me.GroupBoxExtra.Location = New System.Drawing.Point(660, 286)
        Me.GroupBoxExtra.Name = "GroupBoxExtra"
        Me.GroupBoxExtra.Size = New System.Drawing.Size(320, 132)
        Me.GroupBoxExtra.TabIndex = 14
        Me.GroupBoxExtra.TabStop = False
        Me.GroupBoxExtra.Text = "Extra"
        '
        'Label_EnableVPN
        '
        Me.Label_EnableVPN.BackColor = System.Drawing.Color.LightGray
        Me.Label_EnableVPN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label_EnableVPN.Location = New System.Drawing.Point(8, 20)
        Me.Label_EnableVPN.Name = "Label_EnableVPN"
        Me.Label_EnableVPN.Size = New System.Drawing.Size(150, 21)
        Me.Label_EnableVPN.TabIndex = 0
        Me.Label_EnableVPN.Text = "Enable VPN"
        Me.Label_EnableVPN.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmdEnableVpnIn_Check
        '
        Me.cmdEnableVpnIn_Check.Location = New System.Drawing.Point(162, 19)
        Me.cmdEnableVpnIn_Check.Name = "cmdEnableVpnIn_Check"
        Me.cmdEnableVpnIn_Check.Size = New System.Drawing.Size(48, 23)
        Me.cmdEnableVpnIn_Check.TabIndex = 1
        Me.cmdEnableVpnIn_Check.Text = "Check"
        Me.cmdEnableVpnIn_Check.UseVisualStyleBackColor = True
        '
        'cmdEnableVpnIn_Set
        '
        Me.cmdEnableVpnIn_Set.Location = New System.Drawing.Point(212, 19)
        Me.cmdEnableVpnIn_Set.Name = "cmdEnableVpnIn_Set"
        Me.cmdEnableVpnIn_Set.Size = New System.Drawing.Size(48, 23)
        Me.cmdEnableVpnIn_Set.TabIndex = 2
        Me.cmdEnableVpnIn_Set.Text = "Set"
        Me.cmdEnableVpnIn_Set.UseVisualStyleBackColor = True
        '
        'Label_QOS
        '
        Me.Label_QOS.BackColor = System.Drawing.Color.LightGray
        Me.Label_QOS.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label_QOS.Location = New System.Drawing.Point(8, 47)
        Me.Label_QOS.Name = "Label_QOS"
        Me.Label_QOS.Size = New System.Drawing.Size(150, 21)
        Me.Label_QOS.TabIndex = 3
        Me.Label_QOS.Text = "QOS"
        Me.Label_QOS.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmdQOS_Check
        '
        Me.cmdQOS_Check.Location = New System.Drawing.Point(162, 46)
        Me.cmdQOS_Check.Name = "cmdQOS_Check"
        Me.cmdQOS_Check.Size = New System.Drawing.Size(48, 23)
        Me.cmdQOS_Check.TabIndex = 4
        Me.cmdQOS_Check.Text = "Check"
        Me.cmdQOS_Check.UseVisualStyleBackColor = True
        '
        'cmdQOS_Set
        '
        Me.cmdQOS_Set.Location = New System.Drawing.Point(212, 46)
        Me.cmdQOS_Set.Name = "cmdQOS_Set"
        Me.cmdQOS_Set.Size = New System.Drawing.Size(48, 23)
        Me.cmdQOS_Set.TabIndex = 5
        Me.cmdQOS_Set.Text = "Set"
        Me.cmdQOS_Set.UseVisualStyleBackColor = True
        '
        'Label_UpdateGoodPlaces
        '
        Me.Label_UpdateGoodPlaces.BackColor = System.Drawing.Color.LightGray
        Me.Label_UpdateGoodPlaces.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label_UpdateGoodPlaces.Location = New System.Drawing.Point(8, 74)
        Me.Label_UpdateGoodPlaces.Name = "Label_UpdateGoodPlaces"
        Me.Label_UpdateGoodPlaces.Size = New System.Drawing.Size(150, 21)
        Me.Label_UpdateGoodPlaces.TabIndex = 6
        Me.Label_UpdateGoodPlaces.Text = "Update Good Places"
        Me.Label_UpdateGoodPlaces.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmdUpdateGoodPlaces_Check
        '
        Me.cmdUpdateGoodPlaces_Check.Location = New System.Drawing.Point(162, 73)
        Me.cmdUpdateGoodPlaces_Check.Name = "cmdUpdateGoodPlaces_Check"
        Me.cmdUpdateGoodPlaces_Check.Size = New System.Drawing.Size(48, 23)
        Me.cmdUpdateGoodPlaces_Check.TabIndex = 7
        Me.cmdUpdateGoodPlaces_Check.Text = "Check"
        Me.cmdUpdateGoodPlaces_Check.UseVisualStyleBackColor = True
        '
        'cmdUpdateGoodPlaces_Set
        '
        Me.cmdUpdateGoodPlaces_Set.Location = New System.Drawing.Point(212, 73)
        Me.cmdUpdateGoodPlaces_Set.Name = "cmdUpdateGoodPlaces_Set"
        Me.cmdUpdateGoodPlaces_Set.Size = New System.Drawing.Size(48, 23)
        Me.cmdUpdateGoodPlaces_Set.TabIndex = 8
        Me.cmdUpdateGoodPlaces_Set.Text = "Set"
        Me.cmdUpdateGoodPlaces_Set.UseVisualStyleBackColor = True
        '
        'cmdUpdateGoodPlaces_Run
        '
        Me.cmdUpdateGoodPlaces_Run.Location = New System.Drawing.Point(262, 73)
        Me.cmdUpdateGoodPlaces_Run.Name = "cmdUpdateGoodPlaces_Run"
        Me.cmdUpdateGoodPlaces_Run.Size = New System.Drawing.Size(48, 23)
        Me.cmdUpdateGoodPlaces_Run.TabIndex = 9
        Me.cmdUpdateGoodPlaces_Run.Text = "Run"
        Me.cmdUpdateGoodPlaces_Run.UseVisualStyleBackColor = True
        '
        'Label_ZaldatiaUser
        '
        Me.Label_ZaldatiaUser.BackColor = System.Drawing.Color.LightGray
        Me.Label_ZaldatiaUser.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label_ZaldatiaUser.Location = New System.Drawing.Point(8, 101)
        Me.Label_ZaldatiaUser.Name = "Label_ZaldatiaUser"
        Me.Label_ZaldatiaUser.Size = New System.Drawing.Size(150, 21)
        Me.Label_ZaldatiaUser.TabIndex = 10
        Me.Label_ZaldatiaUser.Text = "Zaldatia User"
        Me.Label_ZaldatiaUser.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmdZaldatiaUserCheck
        '
        Me.cmdZaldatiaUserCheck.Location = New System.Drawing.Point(162, 100)
        Me.cmdZaldatiaUserCheck.Name = "cmdZaldatiaUserCheck"
        Me.cmdZaldatiaUserCheck.Size = New System.Drawing.Size(48, 23)
        Me.cmdZaldatiaUserCheck.TabIndex = 11
        Me.cmdZaldatiaUserCheck.Text = "Check"
        Me.cmdZaldatiaUserCheck.UseVisualStyleBackColor = True
        '
        'cmdZaldatiaUserSet
        '
        Me.cmdZaldatiaUserSet.Location = New System.Drawing.Point(212, 100)
        Me.cmdZaldatiaUserSet.Name = "cmdZaldatiaUserSet"
        Me.cmdZaldatiaUserSet.Size = New System.Drawing.Size(48, 23)
        Me.cmdZaldatiaUserSet.TabIndex = 12
        Me.cmdZaldatiaUserSet.Text = "Set"
        Me.cmdZaldatiaUserSet.UseVisualStyleBackColor = True
        '
        'lblZaldatiaUserID
        '
        Me.lblZaldatiaUserID.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblZaldatiaUserID.Location = New System.Drawing.Point(262, 101)
        Me.lblZaldatiaUserID.Name = "lblZaldatiaUserID"
        Me.lblZaldatiaUserID.Size = New System.Drawing.Size(48, 21)
        Me.lblZaldatiaUserID.TabIndex = 13
        Me.lblZaldatiaUserID.Text = "ID"
        Me.lblZaldatiaUserID.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBoxCommands
        '
        Me.GroupBoxCommands.Controls.Add(Me.cmdCheckAll)
        Me.GroupBoxCommands.Controls.Add(Me.cmdSetAll)
        Me.GroupBoxCommands.Controls.Add(Me.cmdBackup)
        Me.GroupBoxCommands.Location = New System.Drawing.Point(660, 424)
        Me.GroupBoxCommands.Name = "GroupBoxCommands"
        Me.GroupBoxCommands.Size = New System.Drawing.Size(320, 52)
        Me.GroupBoxCommands.TabIndex = 15
        Me.GroupBoxCommands.TabStop = False
        Me.GroupBoxCommands.Text = "Commands"
        '
        'cmdCheckAll
        '
        Me.cmdCheckAll.Location = New System.Drawing.Point(8, 20)
        Me.cmdCheckAll.Name = "cmdCheckAll"
        Me.cmdCheckAll.Size = New System.Drawing.Size(96, 23)
        Me.cmdCheckAll.TabIndex = 0
        Me.cmdCheckAll.Text = "Check All"
        Me.cmdCheckAll.UseVisualStyleBackColor = True
        '
        'cmdSetAll
        '
        Me.cmdSetAll.Location = New System.Drawing.Point(110, 20)
        Me.cmdSetAll.Name = "cmdSetAll"
        Me.cmdSetAll.Size = New System.Drawing.Size(96, 23)
        Me.cmdSetAll.TabIndex = 1
        Me.cmdSetAll.Text = "Set All"
        Me.cmdSetAll.UseVisualStyleBackColor = True
        '
        'cmdBackup
        '
        Me.cmdBackup.Location = New System.Drawing.Point(212, 20)
        Me.cmdBackup.Name = "cmdBackup"
        Me.cmdBackup.Size = New System.Drawing.Size(98, 23)
        Me.cmdBackup.TabIndex = 2
        Me.cmdBackup.Text = "Backup"
        Me.cmdBackup.UseVisualStyleBackColor = True
        '
        'L2TPVPNsBetweenSites
        '
        Me.L2TPVPNsBetweenSites.Controls.Add(Me.GroupBox2)
        Me.L2TPVPNsBetweenSites.Controls.Add(Me.GroupBox1)
        Me.L2TPVPNsBetweenSites.Controls.Add(Me.GroupBox3)
        Me.L2TPVPNsBetweenSites.Controls.Add(Me.GroupBox4)
        Me.L2TPVPNsBetweenSites.Location = New System.Drawing.Point(4, 22)
        Me.L2TPVPNsBetweenSites.Name = "L2TPVPNsBetweenSites"
        Me.L2TPVPNsBetweenSites.Padding = New System.Windows.Forms.Padding(3)
        Me.L2TPVPNsBetweenSites.Size = New System.Drawing.Size(992, 604)
        Me.L2TPVPNsBetweenSites.TabIndex = 1
        Me.L2TPVPNsBetweenSites.Text = "L2TP VPNs Between Sites"
        Me.L2TPVPNsBetweenSites.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label_VPN_Zaldatia_Local_Interface)
        Me.GroupBox2.Controls.Add(Me.txtVPN_Zaldatia_Local_Interface_Name)
        Me.GroupBox2.Controls.Add(Me.cmdVPN_Zaldatia_Local_Interface_Check)
        Me.GroupBox2.Controls.Add(Me.cmdVPN_Zaldatia_Local_Interface_Set)
        Me.GroupBox2.Controls.Add(Me.Label_VPN_Zaldatia_Local_Route)
        Me.GroupBox2.Controls.Add(Me.cmdVPN_Zaldatia_Local_Route_Check)
        Me.GroupBox2.Controls.Add(Me.cmdVPN_Zaldatia_Local_Route_Set)
        Me.GroupBox2.Controls.Add(Me.Label_VPN_Zaldatia_Zaldatia_Interface)
        Me.GroupBox2.Controls.Add(Me.txtVPN_Zaldatia_PPP_Interface)
        Me.GroupBox2.Controls.Add(Me.cmdVPN_Zaldatia_Zaldatia_Interface_Check)
        Me.GroupBox2.Controls.Add(Me.cmdVPN_Zaldatia_Zaldatia_Interface_Set)
        Me.GroupBox2.Controls.Add(Me.Label_VPN_Zaldatia_Zaldatia_Secret)
        Me.GroupBox2.Controls.Add(Me.cmdVPN_Zaldatia_Zaldatia_Secret_Check)
        Me.GroupBox2.Controls.Add(Me.cmdVPN_Zaldatia_Zaldatia_Secret_Set)
        Me.GroupBox2.Controls.Add(Me.Label53)
        Me.GroupBox2.Controls.Add(Me.txtVPN_Zaldatia_Zaldatia_User)
        Me.GroupBox2.Controls.Add(Me.Label54)
        Me.GroupBox2.Controls.Add(Me.txtVPN_Zaldatia_Zaldatia_Password)
        Me.GroupBox2.Controls.Add(Me.cmdVPN_Zaldatia_Zaldatia_GeneratePassword)
        Me.GroupBox2.Controls.Add(Me.Label55)
        Me.GroupBox2.Controls.Add(Me.txtVPN_Zaldatia_Zaldatia_Type)
        Me.GroupBox2.Controls.Add(Me.cmdVPN_Zaldatia_Check)
        Me.GroupBox2.Controls.Add(Me.cmdVPN_Zaldatia_Set)
        Me.GroupBox2.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(480, 234)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "VPN Zaldatia"
        '
        'Label_VPN_Zaldatia_Local_Interface
        '
        Me.Label_VPN_Zaldatia_Local_Interface.BackColor = System.Drawing.Color.LightGray
        Me.Label_VPN_Zaldatia_Local_Interface.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label_VPN_Zaldatia_Local_Interface.Location = New System.Drawing.Point(8, 20)
        Me.Label_VPN_Zaldatia_Local_Interface.Name = "Label_VPN_Zaldatia_Local_Interface"
        Me.Label_VPN_Zaldatia_Local_Interface.Size = New System.Drawing.Size(150, 21)
        Me.Label_VPN_Zaldatia_Local_Interface.TabIndex = 0
        Me.Label_VPN_Zaldatia_Local_Interface.Text = "Local Interface"
        Me.Label_VPN_Zaldatia_Local_Interface.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtVPN_Zaldatia_Local_Interface_Name
        '
        Me.txtVPN_Zaldatia_Local_Interface_Name.Location = New System.Drawing.Point(162, 20)
        Me.txtVPN_Zaldatia_Local_Interface_Name.Name = "txtVPN_Zaldatia_Local_Interface_Name"
        Me.txtVPN_Zaldatia_Local_Interface_Name.Size = New System.Drawing.Size(150, 20)
        Me.txtVPN_Zaldatia_Local_Interface_Name.TabIndex = 1
        '
        'cmdVPN_Zaldatia_Local_Interface_Check
        '
        Me.cmdVPN_Zaldatia_Local_Interface_Check.Location = New System.Drawing.Point(318, 19)
        Me.cmdVPN_Zaldatia_Local_Interface_Check.Name = "cmdVPN_Zaldatia_Local_Interface_Check"
        Me.cmdVPN_Zaldatia_Local_Interface_Check.Size = New System.Drawing.Size(48, 23)
        Me.cmdVPN_Zaldatia_Local_Interface_Check.TabIndex = 2
        Me.cmdVPN_Zaldatia_Local_Interface_Check.Text = "Check"
        Me.cmdVPN_Zaldatia_Local_Interface_Check.UseVisualStyleBackColor = True
        '
        'cmdVPN_Zaldatia_Local_Interface_Set
        '
        Me.cmdVPN_Zaldatia_Local_Interface_Set.Location = New System.Drawing.Point(368, 19)
        Me.cmdVPN_Zaldatia_Local_Interface_Set.Name = "cmdVPN_Zaldatia_Local_Interface_Set"
        Me.cmdVPN_Zaldatia_Local_Interface_Set.Size = New System.Drawing.Size(48, 23)
        Me.cmdVPN_Zaldatia_Local_Interface_Set.TabIndex = 3
        Me.cmdVPN_Zaldatia_Local_Interface_Set.Text = "Set"
        Me.cmdVPN_Zaldatia_Local_Interface_Set.UseVisualStyleBackColor = True
        '
        'Label_VPN_Zaldatia_Local_Route
        '
        Me.Label_VPN_Zaldatia_Local_Route.BackColor = System.Drawing.Color.LightGray
        Me.Label_VPN_Zaldatia_Local_Route.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label_VPN_Zaldatia_Local_Route.Location = New System.Drawing.Point(8, 46)
        Me.Label_VPN_Zaldatia_Local_Route.Name = "Label_VPN_Zaldatia_Local_Route"
        Me.Label_VPN_Zaldatia_Local_Route.Size = New System.Drawing.Size(150, 21)
        Me.Label_VPN_Zaldatia_Local_Route.TabIndex = 4
        Me.Label_VPN_Zaldatia_Local_Route.Text = "Local Route"
        Me.Label_VPN_Zaldatia_Local_Route.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmdVPN_Zaldatia_Local_Route_Check
        '
        Me.cmdVPN_Zaldatia_Local_Route_Check.Location = New System.Drawing.Point(318, 45)
        Me.cmdVPN_Zaldatia_Local_Route_Check.Name = "cmdVPN_Zaldatia_Local_Route_Check"
        Me.cmdVPN_Zaldatia_Local_Route_Check.Size = New System.Drawing.Size(48, 23)
        Me.cmdVPN_Zaldatia_Local_Route_Check.TabIndex = 5
        Me.cmdVPN_Zaldatia_Local_Route_Check.Text = "Check"
        Me.cmdVPN_Zaldatia_Local_Route_Check.UseVisualStyleBackColor = True
        '
        'cmdVPN_Zaldatia_Local_Route_Set
        '
        Me.cmdVPN_Zaldatia_Local_Route_Set.Location = New System.Drawing.Point(368, 45)
        Me.cmdVPN_Zaldatia_Local_Route_Set.Name = "cmdVPN_Zaldatia_Local_Route_Set"
        Me.cmdVPN_Zaldatia_Local_Route_Set.Size = New System.Drawing.Size(48, 23)
        Me.cmdVPN_Zaldatia_Local_Route_Set.TabIndex = 6
        Me.cmdVPN_Zaldatia_Local_Route_Set.Text = "Set"
        Me.cmdVPN_Zaldatia_Local_Route_Set.UseVisualStyleBackColor = True
        '
        'Label_VPN_Zaldatia_Zaldatia_Interface
        '
        Me.Label_VPN_Zaldatia_Zaldatia_Interface.BackColor = System.Drawing.Color.LightGray
        Me.Label_VPN_Zaldatia_Zaldatia_Interface.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label_VPN_Zaldatia_Zaldatia_Interface.Location = New System.Drawing.Point(8, 72)
        Me.Label_VPN_Zaldatia_Zaldatia_Interface.Name = "Label_VPN_Zaldatia_Zaldatia_Interface"
        Me.Label_VPN_Zaldatia_Zaldatia_Interface.Size = New System.Drawing.Size(150, 21)
        Me.Label_VPN_Zaldatia_Zaldatia_Interface.TabIndex = 7
        Me.Label_VPN_Zaldatia_Zaldatia_Interface.Text = "Zaldatia Interface"
        Me.Label_VPN_Zaldatia_Zaldatia_Interface.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtVPN_Zaldatia_PPP_Interface
        '
        Me.txtVPN_Zaldatia_PPP_Interface.Location = New System.Drawing.Point(162, 72)
        Me.txtVPN_Zaldatia_PPP_Interface.Name = "txtVPN_Zaldatia_PPP_Interface"
        Me.txtVPN_Zaldatia_PPP_Interface.Size = New System.Drawing.Size(150, 20)
        Me.txtVPN_Zaldatia_PPP_Interface.TabIndex = 8
        '
        'cmdVPN_Zaldatia_Zaldatia_Interface_Check
        '
        Me.cmdVPN_Zaldatia_Zaldatia_Interface_Check.Location = New System.Drawing.Point(318, 71)
        Me.cmdVPN_Zaldatia_Zaldatia_Interface_Check.Name = "cmdVPN_Zaldatia_Zaldatia_Interface_Check"
        Me.cmdVPN_Zaldatia_Zaldatia_Interface_Check.Size = New System.Drawing.Size(48, 23)
        Me.cmdVPN_Zaldatia_Zaldatia_Interface_Check.TabIndex = 9
        Me.cmdVPN_Zaldatia_Zaldatia_Interface_Check.Text = "Check"
        Me.cmdVPN_Zaldatia_Zaldatia_Interface_Check.UseVisualStyleBackColor = True
        '
        'cmdVPN_Zaldatia_Zaldatia_Interface_Set
        '
        Me.cmdVPN_Zaldatia_Zaldatia_Interface_Set.Location = New System.Drawing.Point(368, 71)
        Me.cmdVPN_Zaldatia_Zaldatia_Interface_Set.Name = "cmdVPN_Zaldatia_Zaldatia_Interface_Set"
        Me.cmdVPN_Zaldatia_Zaldatia_Interface_Set.Size = New System.Drawing.Size(48, 23)
        Me.cmdVPN_Zaldatia_Zaldatia_Interface_Set.TabIndex = 10
        Me.cmdVPN_Zaldatia_Zaldatia_Interface_Set.Text = "Set"
        Me.cmdVPN_Zaldatia_Zaldatia_Interface_Set.UseVisualStyleBackColor = True
        '
        'Label_VPN_Zaldatia_Zaldatia_Secret
        '
        Me.Label_VPN_Zaldatia_Zaldatia_Secret.BackColor = System.Drawing.Color.LightGray
        Me.Label_VPN_Zaldatia_Zaldatia_Secret.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label_VPN_Zaldatia_Zaldatia_Secret.Location = New System.Drawing.Point(8, 98)
        Me.Label_VPN_Zaldatia_Zaldatia_Secret.Name = "Label_VPN_Zaldatia_Zaldatia_Secret"
        Me.Label_VPN_Zaldatia_Zaldatia_Secret.Size = New System.Drawing.Size(150, 21)
        Me.Label_VPN_Zaldatia_Zaldatia_Secret.TabIndex = 11
        Me.Label_VPN_Zaldatia_Zaldatia_Secret.Text = "Zaldatia Secret"
        Me.Label_VPN_Zaldatia_Zaldatia_Secret.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmdVPN_Zaldatia_Zaldatia_Secret_Check
        '
        Me.cmdVPN_Zaldatia_Zaldatia_Secret_Check.Location = New System.Drawing.Point(318, 97)
        Me.cmdVPN_Zaldatia_Zaldatia_Secret_Check.Name = "cmdVPN_Zaldatia_Zaldatia_Secret_Check"
        Me.cmdVPN_Zaldatia_Zaldatia_Secret_Check.Size = New System.Drawing.Size(48, 23)
        Me.cmdVPN_Zaldatia_Zaldatia_Secret_Check.TabIndex = 12
        Me.cmdVPN_Zaldatia_Zaldatia_Secret_Check.Text = "Check"
        Me.cmdVPN_Zaldatia_Zaldatia_Secret_Check.UseVisualStyleBackColor = True
        '
        'cmdVPN_Zaldatia_Zaldatia_Secret_Set
        '
        Me.cmdVPN_Zaldatia_Zaldatia_Secret_Set.Location = New System.Drawing.Point(368, 97)
        Me.cmdVPN_Zaldatia_Zaldatia_Secret_Set.Name = "cmdVPN_Zaldatia_Zaldatia_Secret_Set"
        Me.cmdVPN_Zaldatia_Zaldatia_Secret_Set.Size = New System.Drawing.Size(48, 23)
        Me.cmdVPN_Zaldatia_Zaldatia_Secret_Set.TabIndex = 13
        Me.cmdVPN_Zaldatia_Zaldatia_Secret_Set.Text = "Set"
        Me.cmdVPN_Zaldatia_Zaldatia_Secret_Set.UseVisualStyleBackColor = True
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Location = New System.Drawing.Point(24, 127)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(29, 13)
        Me.Label53.TabIndex = 14
        Me.Label53.Text = "User"
        '
        'txtVPN_Zaldatia_Zaldatia_User
        '
        Me.txtVPN_Zaldatia_Zaldatia_User.Location = New System.Drawing.Point(162, 124)
        Me.txtVPN_Zaldatia_Zaldatia_User.Name = "txtVPN_Zaldatia_Zaldatia_User"
        Me.txtVPN_Zaldatia_Zaldatia_User.Size = New System.Drawing.Size(150, 20)
        Me.txtVPN_Zaldatia_Zaldatia_User.TabIndex = 15
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Location = New System.Drawing.Point(24, 153)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(53, 13)
        Me.Label54.TabIndex = 16
        Me.Label54.Text = "Password"
        '
        'txtVPN_Zaldatia_Zaldatia_Password
        '
        Me.txtVPN_Zaldatia_Zaldatia_Password.Location = New System.Drawing.Point(162, 150)
        Me.txtVPN_Zaldatia_Zaldatia_Password.Name = "txtVPN_Zaldatia_Zaldatia_Password"
        Me.txtVPN_Zaldatia_Zaldatia_Password.Size = New System.Drawing.Size(150, 20)
        Me.txtVPN_Zaldatia_Zaldatia_Password.TabIndex = 17
        '
        'cmdVPN_Zaldatia_Zaldatia_GeneratePassword
        '
        Me.cmdVPN_Zaldatia_Zaldatia_GeneratePassword.Location = New System.Drawing.Point(318, 149)
        Me.cmdVPN_Zaldatia_Zaldatia_GeneratePassword.Name = "cmdVPN_Zaldatia_Zaldatia_GeneratePassword"
        Me.cmdVPN_Zaldatia_Zaldatia_GeneratePassword.Size = New System.Drawing.Size(148, 23)
        Me.cmdVPN_Zaldatia_Zaldatia_GeneratePassword.TabIndex = 18
        Me.cmdVPN_Zaldatia_Zaldatia_GeneratePassword.Text = "Generate Password"
        Me.cmdVPN_Zaldatia_Zaldatia_GeneratePassword.UseVisualStyleBackColor = True
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Location = New System.Drawing.Point(24, 179)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(31, 13)
        Me.Label55.TabIndex = 19
        Me.Label55.Text = "Type"
        '
        'txtVPN_Zaldatia_Zaldatia_Type
        '
        Me.txtVPN_Zaldatia_Zaldatia_Type.Location = New System.Drawing.Point(162, 176)
        Me.txtVPN_Zaldatia_Zaldatia_Type.Name = "txtVPN_Zaldatia_Zaldatia_Type"
        Me.txtVPN_Zaldatia_Zaldatia_Type.Size = New System.Drawing.Size(150, 20)
        Me.txtVPN_Zaldatia_Zaldatia_Type.TabIndex = 20
        '
        'cmdVPN_Zaldatia_Check
        '
        Me.cmdVPN_Zaldatia_Check.Location = New System.Drawing.Point(318, 201)
        Me.cmdVPN_Zaldatia_Check.Name = "cmdVPN_Zaldatia_Check"
        Me.cmdVPN_Zaldatia_Check.Size = New System.Drawing.Size(48, 23)
        Me.cmdVPN_Zaldatia_Check.TabIndex = 21
        Me.cmdVPN_Zaldatia_Check.Text = "Check"
        Me.cmdVPN_Zaldatia_Check.UseVisualStyleBackColor = True
        '
        'cmdVPN_Zaldatia_Set
        '
        Me.cmdVPN_Zaldatia_Set.Location = New System.Drawing.Point(368, 201)
        Me.cmdVPN_Zaldatia_Set.Name = "cmdVPN_Zaldatia_Set"
        Me.cmdVPN_Zaldatia_Set.Size = New System.Drawing.Size(48, 23)
        Me.cmdVPN_Zaldatia_Set.TabIndex = 22
        Me.cmdVPN_Zaldatia_Set.Text = "Set"
        Me.cmdVPN_Zaldatia_Set.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label26)
        Me.GroupBox1.Controls.Add(Me.TextBox1)
        Me.GroupBox1.Controls.Add(Me.Button12)
        Me.GroupBox1.Controls.Add(Me.Button18)
        Me.GroupBox1.Controls.Add(Me.Label27)
        Me.GroupBox1.Controls.Add(Me.TextBox2)
        Me.GroupBox1.Controls.Add(Me.Button13)
        Me.GroupBox1.Controls.Add(Me.Label28)
        Me.GroupBox1.Controls.Add(Me.TextBox3)
        Me.GroupBox1.Controls.Add(Me.Button14)
        Me.GroupBox1.Controls.Add(Me.Label29)
        Me.GroupBox1.Controls.Add(Me.Button15)
        Me.GroupBox1.Controls.Add(Me.Label30)
        Me.GroupBox1.Controls.Add(Me.Button16)
        Me.GroupBox1.Controls.Add(Me.Label31)
        Me.GroupBox1.Controls.Add(Me.Button17)
        Me.GroupBox1.Location = New System.Drawing.Point(494, 6)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(480, 182)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "GroupBox1"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(8, 23)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(42, 13)
        Me.Label26.TabIndex = 0
        Me.Label26.Text = "Label26"
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(132, 20)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(150, 20)
        Me.TextBox1.TabIndex = 1
        '
        'Button12
        '
        Me.Button12.Location = New System.Drawing.Point(290, 19)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(88, 23)
        Me.Button12.TabIndex = 2
        Me.Button12.Text = "Button12"
        Me.Button12.UseVisualStyleBackColor = True
        '
        'Button18
        '
        Me.Button18.Location = New System.Drawing.Point(382, 19)
        Me.Button18.Name = "Button18"
        Me.Button18.Size = New System.Drawing.Size(88, 23)
        Me.Button18.TabIndex = 3
        Me.Button18.Text = "Button18"
        Me.Button18.UseVisualStyleBackColor = True
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(8, 49)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(42, 13)
        Me.Label27.TabIndex = 4
        Me.Label27.Text = "Label27"
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(132, 46)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(150, 20)
        Me.TextBox2.TabIndex = 5
        '
        'Button13
        '
        Me.Button13.Location = New System.Drawing.Point(290, 45)
        Me.Button13.Name = "Button13"
        Me.Button13.Size = New System.Drawing.Size(88, 23)
        Me.Button13.TabIndex = 6
        Me.Button13.Text = "Button13"
        Me.Button13.UseVisualStyleBackColor = True
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(8, 75)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(42, 13)
        Me.Label28.TabIndex = 7
        Me.Label28.Text = "Label28"
        '
        'TextBox3
        '
        Me.TextBox3.Location = New System.Drawing.Point(132, 72)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(150, 20)
        Me.TextBox3.TabIndex = 8
        '
        'Button14
        '
        Me.Button14.Location = New System.Drawing.Point(290, 71)
        Me.Button14.Name = "Button14"
        Me.Button14.Size = New System.Drawing.Size(88, 23)
        Me.Button14.TabIndex = 9
        Me.Button14.Text = "Button14"
        Me.Button14.UseVisualStyleBackColor = True
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(8, 101)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(42, 13)
        Me.Label29.TabIndex = 10
        Me.Label29.Text = "Label29"
        '
        'Button15
        '
        Me.Button15.Location = New System.Drawing.Point(290, 97)
        Me.Button15.Name = "Button15"
        Me.Button15.Size = New System.Drawing.Size(88, 23)
        Me.Button15.TabIndex = 11
        Me.Button15.Text = "Button15"
        Me.Button15.UseVisualStyleBackColor = True
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(8, 127)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(42, 13)
        Me.Label30.TabIndex = 12
        Me.Label30.Text = "Label30"
        '
        'Button16
        '
        Me.Button16.Location = New System.Drawing.Point(290, 123)
        Me.Button16.Name = "Button16"
        Me.Button16.Size = New System.Drawing.Size(88, 23)
        Me.Button16.TabIndex = 13
        Me.Button16.Text = "Button16"
        Me.Button16.UseVisualStyleBackColor = True
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(8, 153)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(42, 13)
        Me.Label31.TabIndex = 14
        Me.Label31.Text = "Label31"
        '
        'Button17
        '
        Me.Button17.Location = New System.Drawing.Point(290, 149)
        Me.Button17.Name = "Button17"
        Me.Button17.Size = New System.Drawing.Size(88, 23)
        Me.Button17.TabIndex = 15
        Me.Button17.Text = "Button17"
        Me.Button17.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label32)
        Me.GroupBox3.Controls.Add(Me.TextBox4)
        Me.GroupBox3.Controls.Add(Me.Button19)
        Me.GroupBox3.Controls.Add(Me.Button24)
        Me.GroupBox3.Controls.Add(Me.Label33)
        Me.GroupBox3.Controls.Add(Me.TextBox5)
        Me.GroupBox3.Controls.Add(Me.Button20)
        Me.GroupBox3.Controls.Add(Me.Button25)
        Me.GroupBox3.Controls.Add(Me.Label34)
        Me.GroupBox3.Controls.Add(Me.TextBox6)
        Me.GroupBox3.Controls.Add(Me.Button21)
        Me.GroupBox3.Controls.Add(Me.Label35)
        Me.GroupBox3.Controls.Add(Me.Button22)
        Me.GroupBox3.Controls.Add(Me.Label36)
        Me.GroupBox3.Controls.Add(Me.Button23)
        Me.GroupBox3.Location = New System.Drawing.Point(6, 246)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(480, 156)
        Me.GroupBox3.TabIndex = 2
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "GroupBox3"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(8, 23)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(42, 13)
        Me.Label32.TabIndex = 0
        Me.Label32.Text = "Label32"
        '
        'TextBox4
        '
        Me.TextBox4.Location = New System.Drawing.Point(132, 20)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(150, 20)
        Me.TextBox4.TabIndex = 1
        '
        'Button19
        '
        Me.Button19.Location = New System.Drawing.Point(290, 19)
        Me.Button19.Name = "Button19"
        Me.Button19.Size = New System.Drawing.Size(88, 23)
        Me.Button19.TabIndex = 2
        Me.Button19.Text = "Button19"
        Me.Button19.UseVisualStyleBackColor = True
        '
        'Button24
        '
        Me.Button24.Location = New System.Drawing.Point(382, 19)
        Me.Button24.Name = "Button24"
        Me.Button24.Size = New System.Drawing.Size(88, 23)
        Me.Button24.TabIndex = 3
        Me.Button24.Text = "Button24"
        Me.Button24.UseVisualStyleBackColor = True
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(8, 49)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(42, 13)
        Me.Label33.TabIndex = 4
        Me.Label33.Text = "Label33"
        '
        'TextBox5
        '
        Me.TextBox5.Location = New System.Drawing.Point(132, 46)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(150, 20)
        Me.TextBox5.TabIndex = 5
        '
        'Button20
        '
        Me.Button20.Location = New System.Drawing.Point(290, 45)
        Me.Button20.Name = "Button20"
        Me.Button20.Size = New System.Drawing.Size(88, 23)
        Me.Button20.TabIndex = 6
        Me.Button20.Text = "Button20"
        Me.Button20.UseVisualStyleBackColor = True
        '
        'Button25
        '
        Me.Button25.Location = New System.Drawing.Point(382, 45)
        Me.Button25.Name = "Button25"
        Me.Button25.Size = New System.Drawing.Size(88, 23)
        Me.Button25.TabIndex = 7
        Me.Button25.Text = "Button25"
        Me.Button25.UseVisualStyleBackColor = True
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(8, 75)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(42, 13)
        Me.Label34.TabIndex = 8
        Me.Label34.Text = "Label34"
        '
        'TextBox6
        '
        Me.TextBox6.Location = New System.Drawing.Point(132, 72)
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(150, 20)
        Me.TextBox6.TabIndex = 9
        '
        'Button21
        '
        Me.Button21.Location = New System.Drawing.Point(290, 71)
        Me.Button21.Name = "Button21"
        Me.Button21.Size = New System.Drawing.Size(88, 23)
        Me.Button21.TabIndex = 10
        Me.Button21.Text = "Button21"
        Me.Button21.UseVisualStyleBackColor = True
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(8, 101)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(42, 13)
        Me.Label35.TabIndex = 11
        Me.Label35.Text = "Label35"
        '
        'Button22
        '
        Me.Button22.Location = New System.Drawing.Point(290, 97)
        Me.Button22.Name = "Button22"
        Me.Button22.Size = New System.Drawing.Size(88, 23)
        Me.Button22.TabIndex = 12
        Me.Button22.Text = "Button22"
        Me.Button22.UseVisualStyleBackColor = True
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(8, 127)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(42, 13)
        Me.Label36.TabIndex = 13
        Me.Label36.Text = "Label36"
        '
        'Button23
        '
        Me.Button23.Location = New System.Drawing.Point(290, 123)
        Me.Button23.Name = "Button23"
        Me.Button23.Size = New System.Drawing.Size(88, 23)
        Me.Button23.TabIndex = 14
        Me.Button23.Text = "Button23"
        Me.Button23.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Label37)
        Me.GroupBox4.Controls.Add(Me.TextBox7)
        Me.GroupBox4.Controls.Add(Me.Button26)
        Me.GroupBox4.Controls.Add(Me.Button33)
        Me.GroupBox4.Controls.Add(Me.Label38)
        Me.GroupBox4.Controls.Add(Me.TextBox8)
        Me.GroupBox4.Controls.Add(Me.Button27)
        Me.GroupBox4.Controls.Add(Me.Label39)
        Me.GroupBox4.Controls.Add(Me.Button30)
        Me.GroupBox4.Controls.Add(Me.Label40)
        Me.GroupBox4.Controls.Add(Me.Button31)
        Me.GroupBox4.Controls.Add(Me.Label41)
        Me.GroupBox4.Controls.Add(Me.Button32)
        Me.GroupBox4.Location = New System.Drawing.Point(494, 194)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(480, 156)
        Me.GroupBox4.TabIndex = 3
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "GroupBox4"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(8, 23)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(42, 13)
        Me.Label37.TabIndex = 0
        Me.Label37.Text = "Label37"
        '
        'TextBox7
        '
        Me.TextBox7.Location = New System.Drawing.Point(132, 20)
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Size = New System.Drawing.Size(150, 20)
        Me.TextBox7.TabIndex = 1
        '
        'Button26
        '
        Me.Button26.Location = New System.Drawing.Point(290, 19)
        Me.Button26.Name = "Button26"
        Me.Button26.Size = New System.Drawing.Size(88, 23)
        Me.Button26.TabIndex = 2
        Me.Button26.Text = "Button26"
        Me.Button26.UseVisualStyleBackColor = True
        '
        'Button33
        '
        Me.Button33.Location = New System.Drawing.Point(382, 19)
        Me.Button33.Name = "Button33"
        Me.Button33.Size = New System.Drawing.Size(88, 23)
        Me.Button33.TabIndex = 3
        Me.Button33.Text = "Button33"
        Me.Button33.UseVisualStyleBackColor = True
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(8, 49)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(42, 13)
        Me.Label38.TabIndex = 4
        Me.Label38.Text = "Label38"
        '
        'TextBox8
        '
        Me.TextBox8.Location = New System.Drawing.Point(132, 46)
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Size = New System.Drawing.Size(150, 20)
        Me.TextBox8.TabIndex = 5
        '
        'Button27
        '
        Me.Button27.Location = New System.Drawing.Point(290, 45)
        Me.Button27.Name = "Button27"
        Me.Button27.Size = New System.Drawing.Size(88, 23)
        Me.Button27.TabIndex = 6
        Me.Button27.Text = "Button27"
        Me.Button27.UseVisualStyleBackColor = True
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(8, 75)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(42, 13)
        Me.Label39.TabIndex = 7
        Me.Label39.Text = "Label39"
        '
        'Button30
        '
        Me.Button30.Location = New System.Drawing.Point(290, 71)
        Me.Button30.Name = "Button30"
        Me.Button30.Size = New System.Drawing.Size(88, 23)
        Me.Button30.TabIndex = 8
        Me.Button30.Text = "Button30"
        Me.Button30.UseVisualStyleBackColor = True
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(8, 101)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(42, 13)
        Me.Label40.TabIndex = 9
        Me.Label40.Text = "Label40"
        '
        'Button31
        '
        Me.Button31.Location = New System.Drawing.Point(290, 97)
        Me.Button31.Name = "Button31"
        Me.Button31.Size = New System.Drawing.Size(88, 23)
        Me.Button31.TabIndex = 10
        Me.Button31.Text = "Button31"
        Me.Button31.UseVisualStyleBackColor = True
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(8, 127)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(42, 13)
        Me.Label41.TabIndex = 11
        Me.Label41.Text = "Label41"
        '
        'Button32
        '
        Me.Button32.Location = New System.Drawing.Point(290, 123)
        Me.Button32.Name = "Button32"
        Me.Button32.Size = New System.Drawing.Size(88, 23)
        Me.Button32.TabIndex = 12
        Me.Button32.Text = "Button32"
        Me.Button32.UseVisualStyleBackColor = True
        '
        'RDPPlacesvsBadPlaces
        '
        Me.RDPPlacesvsBadPlaces.Controls.Add(Me.TabControl2)
        Me.RDPPlacesvsBadPlaces.Location = New System.Drawing.Point(4, 22)
        Me.RDPPlacesvsBadPlaces.Name = "RDPPlacesvsBadPlaces"
        Me.RDPPlacesvsBadPlaces.Padding = New System.Windows.Forms.Padding(3)
        Me.RDPPlacesvsBadPlaces.Size = New System.Drawing.Size(992, 604)
        Me.RDPPlacesvsBadPlaces.TabIndex = 2
        Me.RDPPlacesvsBadPlaces.Text = "RDP Places vs Bad Places"
        Me.RDPPlacesvsBadPlaces.UseVisualStyleBackColor = True
        '
        'TabControl2
        '
        Me.TabControl2.Controls.Add(Me.RouterConfig)
        Me.TabControl2.Controls.Add(Me.ListFromServer)
        Me.TabControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl2.Location = New System.Drawing.Point(3, 3)
        Me.TabControl2.Name = "TabControl2"
        Me.TabControl2.SelectedIndex = 0
        Me.TabControl2.Size = New System.Drawing.Size(986, 598)
        Me.TabControl2.TabIndex = 0
        '
        'RouterConfig
        '
        Me.RouterConfig.Controls.Add(Me.SplitContainer1)
        Me.RouterConfig.Location = New System.Drawing.Point(4, 22)
        Me.RouterConfig.Name = "RouterConfig"
        Me.RouterConfig.Padding = New System.Windows.Forms.Padding(3)
        Me.RouterConfig.Size = New System.Drawing.Size(978, 572)
        Me.RouterConfig.TabIndex = 0
        Me.RouterConfig.Text = "Router Config"
        Me.RouterConfig.UseVisualStyleBackColor = True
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
        Me.SplitContainer1.Panel1.Controls.Add(Me.GroupBox5)
        '
        'SplitContainer1
        '
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.GroupBox6)
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Size = New System.Drawing.Size(972, 566)
        Me.SplitContainer1.SplitterDistance = 136
        Me.SplitContainer1.TabIndex = 0
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.Label24)
        Me.GroupBox5.Controls.Add(Me.txtRdpPlaces_Marker)
        Me.GroupBox5.Controls.Add(Me.lblBadPlaces)
        Me.GroupBox5.Controls.Add(Me.Label25)
        Me.GroupBox5.Controls.Add(Me.txtRdpPlaces_InWanSourceBad)
        Me.GroupBox5.Controls.Add(Me.Label42)
        Me.GroupBox5.Controls.Add(Me.txtRdpPlaces_ForwardWanSourceBad)
        Me.GroupBox5.Controls.Add(Me.Label43)
        Me.GroupBox5.Controls.Add(Me.txtRdpPlaces_OutWanTargetBad)
        Me.GroupBox5.Controls.Add(Me.cmdRdpPlacesFirewallFilter_Check)
        Me.GroupBox5.Controls.Add(Me.cmdRdpPlacesFirewallFilter_Make)
        Me.GroupBox5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox5.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(972, 136)
        Me.GroupBox5.TabIndex = 0
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "RDP Places Firewall Filter"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(8, 23)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(40, 13)
        Me.Label24.TabIndex = 0
        Me.Label24.Text = "Marker"
        '
        'txtRdpPlaces_Marker
        '
        Me.txtRdpPlaces_Marker.Location = New System.Drawing.Point(120, 20)
        Me.txtRdpPlaces_Marker.Name = "txtRdpPlaces_Marker"
        Me.txtRdpPlaces_Marker.Size = New System.Drawing.Size(180, 20)
        Me.txtRdpPlaces_Marker.TabIndex = 1
        Me.txtRdpPlaces_Marker.Text = "RDP-Places"
        '
        'lblBadPlaces
        '
        Me.lblBadPlaces.AutoSize = True
        Me.lblBadPlaces.Location = New System.Drawing.Point(330, 23)
        Me.lblBadPlaces.Name = "lblBadPlaces"
        Me.lblBadPlaces.Size = New System.Drawing.Size(58, 13)
        Me.lblBadPlaces.TabIndex = 2
        Me.lblBadPlaces.Text = "Bad Places"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(330, 49)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(102, 13)
        Me.Label25.TabIndex = 3
        Me.Label25.Text = "In WAN Source Bad"
        '
        'txtRdpPlaces_InWanSourceBad
        '
        Me.txtRdpPlaces_InWanSourceBad.Location = New System.Drawing.Point(470, 46)
        Me.txtRdpPlaces_InWanSourceBad.Name = "txtRdpPlaces_InWanSourceBad"
        Me.txtRdpPlaces_InWanSourceBad.ReadOnly = True
        Me.txtRdpPlaces_InWanSourceBad.Size = New System.Drawing.Size(220, 20)
        Me.txtRdpPlaces_InWanSourceBad.TabIndex = 4
        Me.txtRdpPlaces_InWanSourceBad.Text = "Drop In From Bad-Places"
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(330, 75)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(132, 13)
        Me.Label42.TabIndex = 5
        Me.Label42.Text = "Forward WAN Source Bad"
        '
        'txtRdpPlaces_ForwardWanSourceBad
        '
        Me.txtRdpPlaces_ForwardWanSourceBad.Location = New System.Drawing.Point(470, 72)
        Me.txtRdpPlaces_ForwardWanSourceBad.Name = "txtRdpPlaces_ForwardWanSourceBad"
        Me.txtRdpPlaces_ForwardWanSourceBad.ReadOnly = True
        Me.txtRdpPlaces_ForwardWanSourceBad.Size = New System.Drawing.Size(220, 20)
        Me.txtRdpPlaces_ForwardWanSourceBad.TabIndex = 6
        Me.txtRdpPlaces_ForwardWanSourceBad.Text = "Drop Forward From Bad-Places"
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Location = New System.Drawing.Point(330, 101)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(108, 13)
        Me.Label43.TabIndex = 7
        Me.Label43.Text = "Out WAN Target Bad"
        '
        'txtRdpPlaces_OutWanTargetBad
        '
        Me.txtRdpPlaces_OutWanTargetBad.Location = New System.Drawing.Point(470, 98)
        Me.txtRdpPlaces_OutWanTargetBad.Name = "txtRdpPlaces_OutWanTargetBad"
        Me.txtRdpPlaces_OutWanTargetBad.ReadOnly = True
        Me.txtRdpPlaces_OutWanTargetBad.Size = New System.Drawing.Size(220, 20)
        Me.txtRdpPlaces_OutWanTargetBad.TabIndex = 8
        Me.txtRdpPlaces_OutWanTargetBad.Text = "Drop Out To Bad-Places"
        '
        'cmdRdpPlacesFirewallFilter_Check
        '
        Me.cmdRdpPlacesFirewallFilter_Check.Location = New System.Drawing.Point(720, 45)
        Me.cmdRdpPlacesFirewallFilter_Check.Name = "cmdRdpPlacesFirewallFilter_Check"
        Me.cmdRdpPlacesFirewallFilter_Check.Size = New System.Drawing.Size(80, 23)
        Me.cmdRdpPlacesFirewallFilter_Check.TabIndex = 9
        Me.cmdRdpPlacesFirewallFilter_Check.Text = "Check"
        Me.cmdRdpPlacesFirewallFilter_Check.UseVisualStyleBackColor = True
        '
        'cmdRdpPlacesFirewallFilter_Make
        '
        Me.cmdRdpPlacesFirewallFilter_Make.Location = New System.Drawing.Point(720, 71)
        Me.cmdRdpPlacesFirewallFilter_Make.Name = "cmdRdpPlacesFirewallFilter_Make"
        Me.cmdRdpPlacesFirewallFilter_Make.Size = New System.Drawing.Size(80, 23)
        Me.cmdRdpPlacesFirewallFilter_Make.TabIndex = 10
        Me.cmdRdpPlacesFirewallFilter_Make.Text = "Make"
        Me.cmdRdpPlacesFirewallFilter_Make.UseVisualStyleBackColor = True
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.TabControl3)
        Me.GroupBox6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox6.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(972, 426)
        Me.GroupBox6.TabIndex = 0
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Address Lists"
        '
        'TabControl3
        '
        Me.TabControl3.Controls.Add(Me.TabPage1)
        Me.TabControl3.Controls.Add(Me.TabPage2)
        Me.TabControl3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl3.Location = New System.Drawing.Point(3, 16)
        Me.TabControl3.Name = "TabControl3"
        Me.TabControl3.SelectedIndex = 0
        Me.TabControl3.Size = New System.Drawing.Size(966, 431)
        Me.TabControl3.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.lstRdpPlaces)
        Me.TabPage1.Controls.Add(Me.StatusStrip3)
        Me.TabPage1.Controls.Add(Me.ToolStrip1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(958, 405)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "RDP Places"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'lstRdpPlaces
        '
        Me.lstRdpPlaces.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.rdp_id, Me.rdp_ip_address, Me.rdp_creation_date, Me.ServerID, Me.Good_rdp_places, Me.HostName_rdp, Me.Location_rdp, Me.Region_rdp, Me.City_rdp, Me.Country_rdp, Me.Postal_rdp, Me.Organisation_rdp, Me.TimeZone_rdp, Me.In_Bad})
        Me.lstRdpPlaces.ContextMenuStrip = Me.rcRdpBadPlaces
        Me.lstRdpPlaces.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstRdpPlaces.FullRowSelect = True
        Me.lstRdpPlaces.HideSelection = False
        Me.lstRdpPlaces.Location = New System.Drawing.Point(3, 28)
        Me.lstRdpPlaces.MultiSelect = True
        Me.lstRdpPlaces.Name = "lstRdpPlaces"
        Me.lstRdpPlaces.Size = New System.Drawing.Size(952, 352)
        Me.lstRdpPlaces.TabIndex = 0
        Me.lstRdpPlaces.UseCompatibleStateImageBehavior = False
        Me.lstRdpPlaces.View = System.Windows.Forms.View.Details
        '
        'rdp_id
        '
        Me.rdp_id.Text = "ID"
        Me.rdp_id.Width = 40
        '
        'rdp_ip_address
        '
        Me.rdp_ip_address.Text = "IP Address"
        Me.rdp_ip_address.Width = 100
        '
        'rdp_creation_date
        '
        Me.rdp_creation_date.Text = "Creation Date"
        Me.rdp_creation_date.Width = 120
        '
        'ServerID
        '
        Me.ServerID.Text = "Server ID"
        Me.ServerID.Width = 60
        '
        'Good_rdp_places
        '
        Me.Good_rdp_places.Text = "Good"
        Me.Good_rdp_places.Width = 50
        '
        'HostName_rdp
        '
        Me.HostName_rdp.Text = "Host Name"
        Me.HostName_rdp.Width = 120
        '
        'Location_rdp
        '
        Me.Location_rdp.Text = "Location"
        Me.Location_rdp.Width = 80
        '
        'Region_rdp
        '
        Me.Region_rdp.Text = "Region"
        Me.Region_rdp.Width = 80
        '
        'City_rdp
        '
        Me.City_rdp.Text = "City"
        Me.City_rdp.Width = 80
        '
        'Country_rdp
        '
        Me.Country_rdp.Text = "Country"
        Me.Country_rdp.Width = 60
        '
        'Postal_rdp
        '
        Me.Postal_rdp.Text = "Postal"
        Me.Postal_rdp.Width = 60
        '
        'Organisation_rdp
        '
        Me.Organisation_rdp.Text = "Organisation"
        Me.Organisation_rdp.Width = 120
        '
        'TimeZone_rdp
        '
        Me.TimeZone_rdp.Text = "Time Zone"
        Me.TimeZone_rdp.Width = 100
        '
        'In_Bad
        '
        Me.In_Bad.Text = "In Bad"
        Me.In_Bad.Width = 50
        '
        'rcRdpBadPlaces
        '
        Me.rcRdpBadPlaces.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.GetIPInfoToolStripMenuItem, Me.ToolStripMenuItem1, Me.AddClassCToBadPlacesToolStripMenuItem, Me.AddToServerToolStripMenuItem, Me.AddToServerAsGOODToolStripMenuItem, Me.ToolStripMenuItem2, Me.DeleteFromRouterToolStripMenuItem})
        Me.rcRdpBadPlaces.Name = "rcRdpBadPlaces"
        Me.rcRdpBadPlaces.Size = New System.Drawing.Size(230, 126)
        '
        'GetIPInfoToolStripMenuItem
        '
        Me.GetIPInfoToolStripMenuItem.Name = "GetIPInfoToolStripMenuItem"
        Me.GetIPInfoToolStripMenuItem.Size = New System.Drawing.Size(97, 22)
        Me.GetIPInfoToolStripMenuItem.Text = "Get IP Info"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(226, 6)
        '
        'AddClassCToBadPlacesToolStripMenuItem
        '
        Me.AddClassCToBadPlacesToolStripMenuItem.Name = "AddClassCToBadPlacesToolStripMenuItem"
        Me.AddClassCToBadPlacesToolStripMenuItem.Size = New System.Drawing.Size(195, 22)
        Me.AddClassCToBadPlacesToolStripMenuItem.Text = "Add Class C To Bad Places"
        '
        'AddToServerToolStripMenuItem
        '
        Me.AddToServerToolStripMenuItem.Name = "AddToServerToolStripMenuItem"
        Me.AddToServerToolStripMenuItem.Size = New System.Drawing.Size(111, 22)
        Me.AddToServerToolStripMenuItem.Text = "Add To Server"
        '
        'AddToServerAsGOODToolStripMenuItem
        '
        Me.AddToServerAsGOODToolStripMenuItem.Name = "AddToServerAsGOODToolStripMenuItem"
        Me.AddToServerAsGOODToolStripMenuItem.Size = New System.Drawing.Size(167, 22)
        Me.AddToServerAsGOODToolStripMenuItem.Text = "Add To Server As GOOD"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(226, 6)
        '
        'DeleteFromRouterToolStripMenuItem
        '
        Me.DeleteFromRouterToolStripMenuItem.Name = "DeleteFromRouterToolStripMenuItem"
        Me.DeleteFromRouterToolStripMenuItem.Size = New System.Drawing.Size(146, 22)
        Me.DeleteFromRouterToolStripMenuItem.Text = "Delete From Router"
        '
        'StatusStrip3
        '
        Me.StatusStrip3.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel3, Me.lblRdpPlaceslistCount})
        Me.StatusStrip3.Location = New System.Drawing.Point(0, 380)
        Me.StatusStrip3.Name = "StatusStrip3"
        Me.StatusStrip3.Size = New System.Drawing.Size(952, 22)
        Me.StatusStrip3.TabIndex = 1
        Me.StatusStrip3.Text = "StatusStrip3"
        '
        'ToolStripStatusLabel3
        '
        Me.ToolStripStatusLabel3.Name = "ToolStripStatusLabel3"
        Me.ToolStripStatusLabel3.Size = New System.Drawing.Size(48, 22)
        Me.ToolStripStatusLabel3.Text = "Count:"
        '
        'lblRdpPlaceslistCount
        '
        Me.lblRdpPlaceslistCount.Name = "lblRdpPlaceslistCount"
        Me.lblRdpPlaceslistCount.Size = New System.Drawing.Size(30, 22)
        Me.lblRdpPlaceslistCount.Text = "0"
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RdpPlacesList_Refresh, Me.toolStripSeparator, Me.RdpPlacesList_New, Me.RdpPlacesList_Open, Me.RdpPlacesList_Delete, Me.toolStripSeparator3, Me.cmdCompareWithServer})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 3)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(952, 25)
        Me.ToolStrip1.TabIndex = 2
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'RdpPlacesList_Refresh
        '
        Me.RdpPlacesList_Refresh.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.RdpPlacesList_Refresh.Name = "RdpPlacesList_Refresh"
        Me.RdpPlacesList_Refresh.Size = New System.Drawing.Size(55, 22)
        Me.RdpPlacesList_Refresh.Text = "Refresh"
        '
        'toolStripSeparator
        '
        Me.toolStripSeparator.Name = "toolStripSeparator"
        Me.toolStripSeparator.Size = New System.Drawing.Size(6, 25)
        '
        'RdpPlacesList_New
        '
        Me.RdpPlacesList_New.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.RdpPlacesList_New.Name = "RdpPlacesList_New"
        Me.RdpPlacesList_New.Size = New System.Drawing.Size(30, 22)
        Me.RdpPlacesList_New.Text = "New"
        '
        'RdpPlacesList_Open
        '
        Me.RdpPlacesList_Open.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.RdpPlacesList_Open.Name = "RdpPlacesList_Open"
        Me.RdpPlacesList_Open.Size = New System.Drawing.Size(34, 22)
        Me.RdpPlacesList_Open.Text = "Open"
        '
        'RdpPlacesList_Delete
        '
        Me.RdpPlacesList_Delete.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.RdpPlacesList_Delete.Name = "RdpPlacesList_Delete"
        Me.RdpPlacesList_Delete.Size = New System.Drawing.Size(48, 22)
        Me.RdpPlacesList_Delete.Text = "Delete"
        '
        'toolStripSeparator3
        '
        Me.toolStripSeparator3.Name = "toolStripSeparator3"
        Me.toolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'cmdCompareWithServer
        '
        Me.cmdCompareWithServer.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.cmdCompareWithServer.Name = "cmdCompareWithServer"
        Me.cmdCompareWithServer.Size = New System.Drawing.Size(139, 22)
        Me.cmdCompareWithServer.Text = "Compare With Server"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.lstBadPlaces)
        Me.TabPage2.Controls.Add(Me.StatusStrip4)
        Me.TabPage2.Controls.Add(Me.ToolStrip3)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(958, 405)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Bad Places"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'lstBadPlaces
        '
        Me.lstBadPlaces.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ID_Bad, Me.IP_Bad, Me.Creation_Bad, Me.Comment_Bad})
        Me.lstBadPlaces.ContextMenuStrip = Me.rcBadPlaces
        Me.lstBadPlaces.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstBadPlaces.FullRowSelect = True
        Me.lstBadPlaces.HideSelection = False
        Me.lstBadPlaces.Location = New System.Drawing.Point(3, 28)
        Me.lstBadPlaces.MultiSelect = True
        Me.lstBadPlaces.Name = "lstBadPlaces"
        Me.lstBadPlaces.Size = New System.Drawing.Size(952, 352)
        Me.lstBadPlaces.TabIndex = 0
        Me.lstBadPlaces.UseCompatibleStateImageBehavior = False
        Me.lstBadPlaces.View = System.Windows.Forms.View.Details
        '
        'ID_Bad
        '
        Me.ID_Bad.Text = "ID"
        Me.ID_Bad.Width = 60
        '
        'IP_Bad
        '
        Me.IP_Bad.Text = "IP Address"
        Me.IP_Bad.Width = 140
        '
        'Creation_Bad
        '
        Me.Creation_Bad.Text = "Creation Date"
        Me.Creation_Bad.Width = 160
        '
        'Comment_Bad
        '
        Me.Comment_Bad.Text = "Comment"
        Me.Comment_Bad.Width = 300
        '
        'rcBadPlaces
        '
        Me.rcBadPlaces.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DeletBadPlaceInRouter})
        Me.rcBadPlaces.Name = "rcBadPlaces"
        Me.rcBadPlaces.Size = New System.Drawing.Size(230, 26)
        '
        'DeletBadPlaceInRouter
        '
        Me.DeletBadPlaceInRouter.Name = "DeletBadPlaceInRouter"
        Me.DeletBadPlaceInRouter.Size = New System.Drawing.Size(202, 22)
        Me.DeletBadPlaceInRouter.Text = "Delete Bad Place In Router"
        '
        'StatusStrip4
        '
        Me.StatusStrip4.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel4, Me.lblBadPlaceslistCount})
        Me.StatusStrip4.Location = New System.Drawing.Point(0, 380)
        Me.StatusStrip4.Name = "StatusStrip4"
        Me.StatusStrip4.Size = New System.Drawing.Size(952, 22)
        Me.StatusStrip4.TabIndex = 1
        Me.StatusStrip4.Text = "StatusStrip4"
        '
        'ToolStripStatusLabel4
        '
        Me.ToolStripStatusLabel4.Name = "ToolStripStatusLabel4"
        Me.ToolStripStatusLabel4.Size = New System.Drawing.Size(48, 22)
        Me.ToolStripStatusLabel4.Text = "Count:"
        '
        'lblBadPlaceslistCount
        '
        Me.lblBadPlaceslistCount.Name = "lblBadPlaceslistCount"
        Me.lblBadPlaceslistCount.Size = New System.Drawing.Size(30, 22)
        Me.lblBadPlaceslistCount.Text = "0"
        '
        'ToolStrip3
        '
        Me.ToolStrip3.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmdBadPlacesList_Refresh, Me.ToolStripSeparator1, Me.cmdBadPlacesList_New, Me.cmdBadPlacesList_Open, Me.cmdBadPlacesList_Delete, Me.ToolStripSeparator2, Me.cmdBadPlacesSyncFromServer})
        Me.ToolStrip3.Location = New System.Drawing.Point(0, 3)
        Me.ToolStrip3.Name = "ToolStrip3"
        Me.ToolStrip3.Size = New System.Drawing.Size(952, 25)
        Me.ToolStrip3.TabIndex = 2
        Me.ToolStrip3.Text = "ToolStrip3"
        '
        'cmdBadPlacesList_Refresh
        '
        Me.cmdBadPlacesList_Refresh.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.cmdBadPlacesList_Refresh.Name = "cmdBadPlacesList_Refresh"
        Me.cmdBadPlacesList_Refresh.Size = New System.Drawing.Size(55, 22)
        Me.cmdBadPlacesList_Refresh.Text = "Refresh"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'cmdBadPlacesList_New
        '
        Me.cmdBadPlacesList_New.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.cmdBadPlacesList_New.Name = "cmdBadPlacesList_New"
        Me.cmdBadPlacesList_New.Size = New System.Drawing.Size(30, 22)
        Me.cmdBadPlacesList_New.Text = "New"
        '
        'cmdBadPlacesList_Open
        '
        Me.cmdBadPlacesList_Open.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.cmdBadPlacesList_Open.Name = "cmdBadPlacesList_Open"
        Me.cmdBadPlacesList_Open.Size = New System.Drawing.Size(34, 22)
        Me.cmdBadPlacesList_Open.Text = "Open"
        '
        'cmdBadPlacesList_Delete
        '
        Me.cmdBadPlacesList_Delete.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.cmdBadPlacesList_Delete.Name = "cmdBadPlacesList_Delete"
        Me.cmdBadPlacesList_Delete.Size = New System.Drawing.Size(48, 22)
        Me.cmdBadPlacesList_Delete.Text = "Delete"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'cmdBadPlacesSyncFromServer
        '
        Me.cmdBadPlacesSyncFromServer.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.cmdBadPlacesSyncFromServer.Name = "cmdBadPlacesSyncFromServer"
        Me.cmdBadPlacesSyncFromServer.Size = New System.Drawing.Size(118, 22)
        Me.cmdBadPlacesSyncFromServer.Text = "Sync From Server"
        '
        'ListFromServer
        '
        Me.ListFromServer.Controls.Add(Me.lstServerList)
        Me.ListFromServer.Controls.Add(Me.StatusStrip1)
        Me.ListFromServer.Controls.Add(Me.ToolStrip2)
        Me.ListFromServer.Location = New System.Drawing.Point(4, 22)
        Me.ListFromServer.Name = "ListFromServer"
        Me.ListFromServer.Padding = New System.Windows.Forms.Padding(3)
        Me.ListFromServer.Size = New System.Drawing.Size(978, 572)
        Me.ListFromServer.TabIndex = 1
        Me.ListFromServer.Text = "List From Server"
        Me.ListFromServer.UseVisualStyleBackColor = True
        '
        'lstServerList
        '
        Me.lstServerList.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ID, Me.Good, Me.SourceRouter, Me.IpAddress, Me.Comment, Me.HostName, Me.Location, Me.Region, Me.City, Me.Country, Me.Postal, Me.Organisation, Me.TimeZone})
        Me.lstServerList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstServerList.FullRowSelect = True
        Me.lstServerList.HideSelection = False
        Me.lstServerList.Location = New System.Drawing.Point(3, 28)
        Me.lstServerList.MultiSelect = True
        Me.lstServerList.Name = "lstServerList"
        Me.lstServerList.Size = New System.Drawing.Size(972, 519)
        Me.lstServerList.TabIndex = 0
        Me.lstServerList.UseCompatibleStateImageBehavior = False
        Me.lstServerList.View = System.Windows.Forms.View.Details
        '
        'ID
        '
        Me.ID.Text = "ID"
        Me.ID.Width = 40
        '
        'Good
        '
        Me.Good.Text = "Good"
        Me.Good.Width = 50
        '
        'SourceRouter
        '
        Me.SourceRouter.Text = "Source Router"
        Me.SourceRouter.Width = 100
        '
        'IpAddress
        '
        Me.IpAddress.Text = "IP Address"
        Me.IpAddress.Width = 100
        '
        'Comment
        '
        Me.Comment.Text = "Comment"
        Me.Comment.Width = 120
        '
        'HostName
        '
        Me.HostName.Text = "Host Name"
        Me.HostName.Width = 120
        '
        'Location
        '
        Me.Location.Text = "Location"
        Me.Location.Width = 80
        '
        'Region
        '
        Me.Region.Text = "Region"
        Me.Region.Width = 80
        '
        'City
        '
        Me.City.Text = "City"
        Me.City.Width = 80
        '
        'Country
        '
        Me.Country.Text = "Country"
        Me.Country.Width = 60
        '
        'Postal
        '
        Me.Postal.Text = "Postal"
        Me.Postal.Width = 60
        '
        'Organisation
        '
        Me.Organisation.Text = "Organisation"
        Me.Organisation.Width = 120
        '
        'TimeZone
        '
        Me.TimeZone.Text = "Time Zone"
        Me.TimeZone.Width = 100
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel5, Me.lblServerListCount})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 547)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(972, 22)
        Me.StatusStrip1.TabIndex = 1
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel5
        '
        Me.ToolStripStatusLabel5.Name = "ToolStripStatusLabel5"
        Me.ToolStripStatusLabel5.Size = New System.Drawing.Size(48, 22)
        Me.ToolStripStatusLabel5.Text = "Count:"
        '
        'lblServerListCount
        '
        Me.lblServerListCount.Name = "lblServerListCount"
        Me.lblServerListCount.Size = New System.Drawing.Size(30, 22)
        Me.lblServerListCount.Text = "0"
        '
        'ToolStrip2
        '
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabel1, Me.cboServerList, Me.ToolStripSeparator4, Me.cmdListFromServer_Refresh, Me.ToolStripSeparator5, Me.cmdListFromServer_New, Me.cmdListFromServer_Open, Me.cmdListFromServer_Delete})
        Me.ToolStrip2.Location = New System.Drawing.Point(0, 3)
        Me.ToolStrip2.Name = "ToolStrip2"
        Me.ToolStrip2.Size = New System.Drawing.Size(972, 25)
        Me.ToolStrip2.TabIndex = 2
        Me.ToolStrip2.Text = "ToolStrip2"
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(55, 22)
        Me.ToolStripLabel1.Text = "Server:"
        '
        'cboServerList
        '
        Me.cboServerList.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboServerList.Items.AddRange(New Object() {"Main Server"})
        Me.cboServerList.Name = "cboServerList"
        Me.cboServerList.Size = New System.Drawing.Size(160, 25)
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        '
        'cmdListFromServer_Refresh
        '
        Me.cmdListFromServer_Refresh.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.cmdListFromServer_Refresh.Name = "cmdListFromServer_Refresh"
        Me.cmdListFromServer_Refresh.Size = New System.Drawing.Size(55, 22)
        Me.cmdListFromServer_Refresh.Text = "Refresh"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 25)
        '
        'cmdListFromServer_New
        '
        Me.cmdListFromServer_New.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.cmdListFromServer_New.Name = "cmdListFromServer_New"
        Me.cmdListFromServer_New.Size = New System.Drawing.Size(30, 22)
        Me.cmdListFromServer_New.Text = "New"
        '
        'cmdListFromServer_Open
        '
        Me.cmdListFromServer_Open.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.cmdListFromServer_Open.Name = "cmdListFromServer_Open"
        Me.cmdListFromServer_Open.Size = New System.Drawing.Size(34, 22)
        Me.cmdListFromServer_Open.Text = "Open"
        '
        'cmdListFromServer_Delete
        '
        Me.cmdListFromServer_Delete.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.cmdListFromServer_Delete.Name = "cmdListFromServer_Delete"
        Me.cmdListFromServer_Delete.Size = New System.Drawing.Size(48, 22)
        Me.cmdListFromServer_Delete.Text = "Delete"
        '
        'TabTools
        '
        Me.TabTools.Controls.Add(Me.Label44)
        Me.TabTools.Controls.Add(Me.txtGetInfoOnIP)
        Me.TabTools.Controls.Add(Me.cmdGetInfoOnIP)
        Me.TabTools.Controls.Add(Me.Label45)
        Me.TabTools.Controls.Add(Me.txtIpInfo_HostName)
        Me.TabTools.Controls.Add(Me.Label46)
        Me.TabTools.Controls.Add(Me.txtIpInfo_Location)
        Me.TabTools.Controls.Add(Me.cmdIpInfo_MapIt)
        Me.TabTools.Controls.Add(Me.Label47)
        Me.TabTools.Controls.Add(Me.txtIpInfo_Region)
        Me.TabTools.Controls.Add(Me.Label48)
        Me.TabTools.Controls.Add(Me.txtIpInfo_City)
        Me.TabTools.Controls.Add(Me.Label49)
        Me.TabTools.Controls.Add(Me.txtIpInfo_Country)
        Me.TabTools.Controls.Add(Me.Label50)
        Me.TabTools.Controls.Add(Me.txtIpInfo_Postal)
        Me.TabTools.Controls.Add(Me.Label51)
        Me.TabTools.Controls.Add(Me.txtIpInfo_Organisation)
        Me.TabTools.Controls.Add(Me.Label52)
        Me.TabTools.Controls.Add(Me.txtIpInfo_TimeZone)
        Me.TabTools.Location = New System.Drawing.Point(4, 22)
        Me.TabTools.Name = "TabTools"
        Me.TabTools.Padding = New System.Windows.Forms.Padding(3)
        Me.TabTools.Size = New System.Drawing.Size(992, 604)
        Me.TabTools.TabIndex = 3
        Me.TabTools.Text = "Tools"
        Me.TabTools.UseVisualStyleBackColor = True
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Location = New System.Drawing.Point(8, 15)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(17, 13)
        Me.Label44.TabIndex = 0
        Me.Label44.Text = "IP"
        '
        'txtGetInfoOnIP
        '
        Me.txtGetInfoOnIP.Location = New System.Drawing.Point(108, 12)
        Me.txtGetInfoOnIP.Name = "txtGetInfoOnIP"
        Me.txtGetInfoOnIP.Size = New System.Drawing.Size(180, 20)
        Me.txtGetInfoOnIP.TabIndex = 1
        '
        'cmdGetInfoOnIP
        '
        Me.cmdGetInfoOnIP.Location = New System.Drawing.Point(296, 11)
        Me.cmdGetInfoOnIP.Name = "cmdGetInfoOnIP"
        Me.cmdGetInfoOnIP.Size = New System.Drawing.Size(100, 23)
        Me.cmdGetInfoOnIP.TabIndex = 2
        Me.cmdGetInfoOnIP.Text = "Get Info On IP"
        Me.cmdGetInfoOnIP.UseVisualStyleBackColor = True
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Location = New System.Drawing.Point(8, 47)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(54, 13)
        Me.Label45.TabIndex = 3
        Me.Label45.Text = "Host Name"
        '
        'txtIpInfo_HostName
        '
        Me.txtIpInfo_HostName.Location = New System.Drawing.Point(108, 44)
        Me.txtIpInfo_HostName.Name = "txtIpInfo_HostName"
        Me.txtIpInfo_HostName.ReadOnly = True
        Me.txtIpInfo_HostName.Size = New System.Drawing.Size(180, 20)
        Me.txtIpInfo_HostName.TabIndex = 4
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Location = New System.Drawing.Point(8, 73)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(48, 13)
        Me.Label46.TabIndex = 5
        Me.Label46.Text = "Location"
        '
        'txtIpInfo_Location
        '
        Me.txtIpInfo_Location.Location = New System.Drawing.Point(108, 70)
        Me.txtIpInfo_Location.Name = "txtIpInfo_Location"
        Me.txtIpInfo_Location.ReadOnly = True
        Me.txtIpInfo_Location.Size = New System.Drawing.Size(180, 20)
        Me.txtIpInfo_Location.TabIndex = 6
        '
        'cmdIpInfo_MapIt
        '
        Me.cmdIpInfo_MapIt.Location = New System.Drawing.Point(296, 69)
        Me.cmdIpInfo_MapIt.Name = "cmdIpInfo_MapIt"
        Me.cmdIpInfo_MapIt.Size = New System.Drawing.Size(100, 23)
        Me.cmdIpInfo_MapIt.TabIndex = 7
        Me.cmdIpInfo_MapIt.Text = "Map It"
        Me.cmdIpInfo_MapIt.UseVisualStyleBackColor = True
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Location = New System.Drawing.Point(8, 99)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(36, 13)
        Me.Label47.TabIndex = 8
        Me.Label47.Text = "Region"
        '
        'txtIpInfo_Region
        '
        Me.txtIpInfo_Region.Location = New System.Drawing.Point(108, 96)
        Me.txtIpInfo_Region.Name = "txtIpInfo_Region"
        Me.txtIpInfo_Region.ReadOnly = True
        Me.txtIpInfo_Region.Size = New System.Drawing.Size(180, 20)
        Me.txtIpInfo_Region.TabIndex = 9
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Location = New System.Drawing.Point(8, 125)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(24, 13)
        Me.Label48.TabIndex = 10
        Me.Label48.Text = "City"
        '
        'txtIpInfo_City
        '
        Me.txtIpInfo_City.Location = New System.Drawing.Point(108, 122)
        Me.txtIpInfo_City.Name = "txtIpInfo_City"
        Me.txtIpInfo_City.ReadOnly = True
        Me.txtIpInfo_City.Size = New System.Drawing.Size(180, 20)
        Me.txtIpInfo_City.TabIndex = 11
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Location = New System.Drawing.Point(8, 151)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(42, 13)
        Me.Label49.TabIndex = 12
        Me.Label49.Text = "Country"
        '
        'txtIpInfo_Country
        '
        Me.txtIpInfo_Country.Location = New System.Drawing.Point(108, 148)
        Me.txtIpInfo_Country.Name = "txtIpInfo_Country"
        Me.txtIpInfo_Country.ReadOnly = True
        Me.txtIpInfo_Country.Size = New System.Drawing.Size(180, 20)
        Me.txtIpInfo_Country.TabIndex = 13
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Location = New System.Drawing.Point(8, 177)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(36, 13)
        Me.Label50.TabIndex = 14
        Me.Label50.Text = "Postal"
        '
        'txtIpInfo_Postal
        '
        Me.txtIpInfo_Postal.Location = New System.Drawing.Point(108, 174)
        Me.txtIpInfo_Postal.Name = "txtIpInfo_Postal"
        Me.txtIpInfo_Postal.ReadOnly = True
        Me.txtIpInfo_Postal.Size = New System.Drawing.Size(180, 20)
        Me.txtIpInfo_Postal.TabIndex = 15
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Location = New System.Drawing.Point(8, 203)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(72, 13)
        Me.Label51.TabIndex = 16
        Me.Label51.Text = "Organisation"
        '
        'txtIpInfo_Organisation
        '
        Me.txtIpInfo_Organisation.Location = New System.Drawing.Point(108, 200)
        Me.txtIpInfo_Organisation.Name = "txtIpInfo_Organisation"
        Me.txtIpInfo_Organisation.ReadOnly = True
        Me.txtIpInfo_Organisation.Size = New System.Drawing.Size(180, 20)
        Me.txtIpInfo_Organisation.TabIndex = 17
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Location = New System.Drawing.Point(8, 229)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(54, 13)
        Me.Label52.TabIndex = 18
        Me.Label52.Text = "Time Zone"
        '
        'txtIpInfo_TimeZone
        '
        Me.txtIpInfo_TimeZone.Location = New System.Drawing.Point(108, 226)
        Me.txtIpInfo_TimeZone.Name = "txtIpInfo_TimeZone"
        Me.txtIpInfo_TimeZone.ReadOnly = True
        Me.txtIpInfo_TimeZone.Size = New System.Drawing.Size(180, 20)
        Me.txtIpInfo_TimeZone.TabIndex = 19
        '
        'StatusStrip5
        '
        Me.StatusStrip5.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel8, Me.lblDownloadStatus, Me.ToolStripStatusLabel9, Me.ProgressBarDownload})
        Me.StatusStrip5.Location = New System.Drawing.Point(0, 654)
        Me.StatusStrip5.Name = "StatusStrip5"
        Me.StatusStrip5.Size = New System.Drawing.Size(1000, 22)
        Me.StatusStrip5.TabIndex = 1
        Me.StatusStrip5.Text = "StatusStrip5"
        '
        'ToolStripStatusLabel8
        '
        Me.ToolStripStatusLabel8.Name = "ToolStripStatusLabel8"
        Me.ToolStripStatusLabel8.Size = New System.Drawing.Size(69, 22)
        Me.ToolStripStatusLabel8.Text = "Download:"
        '
        'lblDownloadStatus
        '
        Me.lblDownloadStatus.Name = "lblDownloadStatus"
        Me.lblDownloadStatus.Size = New System.Drawing.Size(30, 22)
        Me.lblDownloadStatus.Text = ""
        '
        'ToolStripStatusLabel9
        '
        Me.ToolStripStatusLabel9.Name = "ToolStripStatusLabel9"
        Me.ToolStripStatusLabel9.Size = New System.Drawing.Size(30, 22)
        Me.ToolStripStatusLabel9.Text = ""
        Me.ToolStripStatusLabel9.Spring = True
        '
        'ProgressBarDownload
        '
        Me.ProgressBarDownload.Name = "ProgressBarDownload"
        Me.ProgressBarDownload.Size = New System.Drawing.Size(200, 16)
        '
        'StatusStrip2
        '
        Me.StatusStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.lblStatus, Me.ToolStripSeparator6, Me.ToolStripStatusLabel2, Me.lblConnection, Me.ToolStripSeparator7, Me.ToolStripStatusLabel6, Me.lblTime, Me.ToolStripSeparator8, Me.ToolStripStatusLabel7, Me.lblTimeOnMikrotik})
        Me.StatusStrip2.Location = New System.Drawing.Point(0, 676)
        Me.StatusStrip2.Name = "StatusStrip2"
        Me.StatusStrip2.Size = New System.Drawing.Size(1000, 22)
        Me.StatusStrip2.TabIndex = 2
        Me.StatusStrip2.Text = "StatusStrip2"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(55, 22)
        Me.ToolStripStatusLabel1.Text = "Status:"
        '
        'lblStatus
        '
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(41, 22)
        Me.lblStatus.Text = "Ready"
        Me.lblStatus.Spring = True
        Me.lblStatus.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 22)
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(83, 22)
        Me.ToolStripStatusLabel2.Text = "Connection:"
        '
        'lblConnection
        '
        Me.lblConnection.Name = "lblConnection"
        Me.lblConnection.Size = New System.Drawing.Size(97, 22)
        Me.lblConnection.Text = "Not Connected"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(6, 22)
        '
        'ToolStripStatusLabel6
        '
        Me.ToolStripStatusLabel6.Name = "ToolStripStatusLabel6"
        Me.ToolStripStatusLabel6.Size = New System.Drawing.Size(41, 22)
        Me.ToolStripStatusLabel6.Text = "Time:"
        '
        'lblTime
        '
        Me.lblTime.Name = "lblTime"
        Me.lblTime.Size = New System.Drawing.Size(62, 22)
        Me.lblTime.Text = "00:00:00"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(6, 22)
        '
        'ToolStripStatusLabel7
        '
        Me.ToolStripStatusLabel7.Name = "ToolStripStatusLabel7"
        Me.ToolStripStatusLabel7.Size = New System.Drawing.Size(125, 22)
        Me.ToolStripStatusLabel7.Text = "Time On Mikrotik:"
        '
        'lblTimeOnMikrotik
        '
        Me.lblTimeOnMikrotik.Name = "lblTimeOnMikrotik"
        Me.lblTimeOnMikrotik.Size = New System.Drawing.Size(30, 22)
        Me.lblTimeOnMikrotik.Text = "N/A"
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmdUpdate, Me.cmdMainForm})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1000, 24)
        Me.MenuStrip1.TabIndex = 3
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'cmdUpdate
        '
        Me.cmdUpdate.Name = "cmdUpdate"
        Me.cmdUpdate.Size = New System.Drawing.Size(62, 22)
        Me.cmdUpdate.Text = "Update"
        '
        'cmdMainForm
        '
        Me.cmdMainForm.Name = "cmdMainForm"
        Me.cmdMainForm.Size = New System.Drawing.Size(83, 22)
        Me.cmdMainForm.Text = "Main Form"
        '
        'TimerTime
        '
        Me.TimerTime.Enabled = True
        Me.TimerTime.Interval = 1000
        '
        'TimerIsOnline
        '
        Me.TimerIsOnline.Enabled = True
        Me.TimerIsOnline.Interval = 5000
        '
        'TimerResources
        '
        Me.TimerResources.Interval = 2000
        '
        'ToolTip1
        '
        '
        'frmSetupRouter
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1000, 720)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.StatusStrip5)
        Me.Controls.Add(Me.StatusStrip2)
        Me.Controls.Add(Me.MenuStrip1)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "frmSetupRouter"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ZendeRel"
        Me.rcBadPlaces.ResumeLayout(False)
        Me.rcRdpBadPlaces.ResumeLayout(False)
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.StatusStrip2.ResumeLayout(False)
        Me.StatusStrip2.PerformLayout()
        Me.StatusStrip5.ResumeLayout(False)
        Me.StatusStrip5.PerformLayout()
        Me.ToolStrip2.ResumeLayout(False)
        Me.ToolStrip2.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ToolStrip3.ResumeLayout(False)
        Me.ToolStrip3.PerformLayout()
        Me.StatusStrip4.ResumeLayout(False)
        Me.StatusStrip4.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.StatusStrip3.ResumeLayout(False)
        Me.StatusStrip3.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabControl3.ResumeLayout(False)
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.ListFromServer.ResumeLayout(False)
        Me.ListFromServer.PerformLayout()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.RouterConfig.ResumeLayout(False)
        Me.RouterConfig.PerformLayout()
        Me.TabControl2.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBoxCommands.ResumeLayout(False)
        Me.GroupBoxCommands.PerformLayout()
        Me.GroupBoxExtra.ResumeLayout(False)
        Me.GroupBoxExtra.PerformLayout()
        Me.GroupBoxMustHave.ResumeLayout(False)
        Me.GroupBoxMustHave.PerformLayout()
        Me.GroupBoxResources.ResumeLayout(False)
        Me.GroupBoxResources.PerformLayout()
        Me.GroupBoxInternalNetwork.ResumeLayout(False)
        Me.GroupBoxInternalNetwork.PerformLayout()
        Me.GroupBoxInfo.ResumeLayout(False)
        Me.GroupBoxInfo.PerformLayout()
        Me.TabTools.ResumeLayout(False)
        Me.TabTools.PerformLayout()
        Me.RDPPlacesvsBadPlaces.ResumeLayout(False)
        Me.RDPPlacesvsBadPlaces.PerformLayout()
        Me.L2TPVPNsBetweenSites.ResumeLayout(False)
        Me.L2TPVPNsBetweenSites.PerformLayout()
        Me.MainConnectionAndConfiguration.ResumeLayout(False)
        Me.MainConnectionAndConfiguration.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
