<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmChangeIpAddress
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmChangeIpAddress))
        Me.txtOldInternal_IP = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtNewInternal_IP = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtNicDescription = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtNicMacAddress = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtNicID = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cmdInternalIPSet = New System.Windows.Forms.Button()
        Me.cmdInternalIP_Get = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.txtDhcp_Network = New System.Windows.Forms.TextBox()
        Me.txtPool = New System.Windows.Forms.TextBox()
        Me.txtIp_Address = New System.Windows.Forms.TextBox()
        Me.txtIp_Address_Id = New System.Windows.Forms.TextBox()
        Me.txtDhcp_Network_Id = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtPool_Id = New System.Windows.Forms.TextBox()
        Me.StatusStrip2 = New System.Windows.Forms.StatusStrip()
        Me.lblStatus = New System.Windows.Forms.ToolStripStatusLabel()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.txtNicName = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.StatusStrip2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtOldInternal_IP
        '
        Me.txtOldInternal_IP.Location = New System.Drawing.Point(105, 19)
        Me.txtOldInternal_IP.Name = "txtOldInternal_IP"
        Me.txtOldInternal_IP.ReadOnly = True
        Me.txtOldInternal_IP.Size = New System.Drawing.Size(145, 20)
        Me.txtOldInternal_IP.TabIndex = 0
        Me.txtOldInternal_IP.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(15, 22)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(74, 13)
        Me.Label5.TabIndex = 48
        Me.Label5.Text = "Old Internal IP"
        '
        'txtNewInternal_IP
        '
        Me.txtNewInternal_IP.Location = New System.Drawing.Point(104, 22)
        Me.txtNewInternal_IP.Name = "txtNewInternal_IP"
        Me.txtNewInternal_IP.Size = New System.Drawing.Size(145, 20)
        Me.txtNewInternal_IP.TabIndex = 0
        Me.txtNewInternal_IP.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(14, 25)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(80, 13)
        Me.Label1.TabIndex = 52
        Me.Label1.Text = "New Internal IP"
        '
        'txtNicDescription
        '
        Me.txtNicDescription.Location = New System.Drawing.Point(51, 49)
        Me.txtNicDescription.Name = "txtNicDescription"
        Me.txtNicDescription.ReadOnly = True
        Me.txtNicDescription.Size = New System.Drawing.Size(244, 20)
        Me.txtNicDescription.TabIndex = 0
        Me.txtNicDescription.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(15, 52)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(35, 13)
        Me.Label2.TabIndex = 54
        Me.Label2.Text = "Desc."
        '
        'txtNicMacAddress
        '
        Me.txtNicMacAddress.Location = New System.Drawing.Point(51, 75)
        Me.txtNicMacAddress.Name = "txtNicMacAddress"
        Me.txtNicMacAddress.ReadOnly = True
        Me.txtNicMacAddress.Size = New System.Drawing.Size(244, 20)
        Me.txtNicMacAddress.TabIndex = 1
        Me.txtNicMacAddress.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(15, 78)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(30, 13)
        Me.Label3.TabIndex = 56
        Me.Label3.Text = "MAC"
        '
        'txtNicID
        '
        Me.txtNicID.Location = New System.Drawing.Point(51, 101)
        Me.txtNicID.Name = "txtNicID"
        Me.txtNicID.ReadOnly = True
        Me.txtNicID.Size = New System.Drawing.Size(244, 20)
        Me.txtNicID.TabIndex = 2
        Me.txtNicID.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(15, 104)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(18, 13)
        Me.Label4.TabIndex = 58
        Me.Label4.Text = "ID"
        '
        'cmdInternalIPSet
        '
        Me.cmdInternalIPSet.Image = CType(resources.GetObject("cmdInternalIPSet.Image"), System.Drawing.Image)
        Me.cmdInternalIPSet.Location = New System.Drawing.Point(256, 19)
        Me.cmdInternalIPSet.Name = "cmdInternalIPSet"
        Me.cmdInternalIPSet.Size = New System.Drawing.Size(38, 23)
        Me.cmdInternalIPSet.TabIndex = 1
        Me.cmdInternalIPSet.UseVisualStyleBackColor = True
        '
        'cmdInternalIP_Get
        '
        Me.cmdInternalIP_Get.Image = CType(resources.GetObject("cmdInternalIP_Get.Image"), System.Drawing.Image)
        Me.cmdInternalIP_Get.Location = New System.Drawing.Point(257, 16)
        Me.cmdInternalIP_Get.Name = "cmdInternalIP_Get"
        Me.cmdInternalIP_Get.Size = New System.Drawing.Size(38, 23)
        Me.cmdInternalIP_Get.TabIndex = 1
        Me.cmdInternalIP_Get.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtNicName)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.txtNicDescription)
        Me.GroupBox1.Controls.Add(Me.txtNicID)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.txtNicMacAddress)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(308, 143)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Network Card Connected"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.txtDhcp_Network)
        Me.GroupBox2.Controls.Add(Me.txtPool)
        Me.GroupBox2.Controls.Add(Me.txtIp_Address)
        Me.GroupBox2.Controls.Add(Me.txtIp_Address_Id)
        Me.GroupBox2.Controls.Add(Me.txtDhcp_Network_Id)
        Me.GroupBox2.Controls.Add(Me.txtOldInternal_IP)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.cmdInternalIP_Get)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.txtPool_Id)
        Me.GroupBox2.Location = New System.Drawing.Point(12, 161)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(308, 133)
        Me.GroupBox2.TabIndex = 2
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Mikrotik IP Information"
        '
        'txtDhcp_Network
        '
        Me.txtDhcp_Network.Location = New System.Drawing.Point(104, 97)
        Me.txtDhcp_Network.Name = "txtDhcp_Network"
        Me.txtDhcp_Network.ReadOnly = True
        Me.txtDhcp_Network.Size = New System.Drawing.Size(145, 20)
        Me.txtDhcp_Network.TabIndex = 6
        Me.txtDhcp_Network.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtPool
        '
        Me.txtPool.Location = New System.Drawing.Point(48, 71)
        Me.txtPool.Name = "txtPool"
        Me.txtPool.ReadOnly = True
        Me.txtPool.Size = New System.Drawing.Size(202, 20)
        Me.txtPool.TabIndex = 4
        Me.txtPool.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtIp_Address
        '
        Me.txtIp_Address.Location = New System.Drawing.Point(104, 45)
        Me.txtIp_Address.Name = "txtIp_Address"
        Me.txtIp_Address.ReadOnly = True
        Me.txtIp_Address.Size = New System.Drawing.Size(145, 20)
        Me.txtIp_Address.TabIndex = 2
        Me.txtIp_Address.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtIp_Address_Id
        '
        Me.txtIp_Address_Id.Location = New System.Drawing.Point(257, 45)
        Me.txtIp_Address_Id.Name = "txtIp_Address_Id"
        Me.txtIp_Address_Id.ReadOnly = True
        Me.txtIp_Address_Id.Size = New System.Drawing.Size(37, 20)
        Me.txtIp_Address_Id.TabIndex = 3
        Me.txtIp_Address_Id.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtDhcp_Network_Id
        '
        Me.txtDhcp_Network_Id.Location = New System.Drawing.Point(256, 97)
        Me.txtDhcp_Network_Id.Name = "txtDhcp_Network_Id"
        Me.txtDhcp_Network_Id.ReadOnly = True
        Me.txtDhcp_Network_Id.Size = New System.Drawing.Size(37, 20)
        Me.txtDhcp_Network_Id.TabIndex = 7
        Me.txtDhcp_Network_Id.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(15, 48)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(58, 13)
        Me.Label6.TabIndex = 60
        Me.Label6.Text = "IP Address"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(14, 100)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(80, 13)
        Me.Label7.TabIndex = 64
        Me.Label7.Text = "DHCP Network"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(14, 74)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(28, 13)
        Me.Label8.TabIndex = 62
        Me.Label8.Text = "Pool"
        '
        'txtPool_Id
        '
        Me.txtPool_Id.Location = New System.Drawing.Point(256, 71)
        Me.txtPool_Id.Name = "txtPool_Id"
        Me.txtPool_Id.ReadOnly = True
        Me.txtPool_Id.Size = New System.Drawing.Size(37, 20)
        Me.txtPool_Id.TabIndex = 5
        Me.txtPool_Id.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'StatusStrip2
        '
        Me.StatusStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblStatus})
        Me.StatusStrip2.Location = New System.Drawing.Point(0, 371)
        Me.StatusStrip2.Name = "StatusStrip2"
        Me.StatusStrip2.Size = New System.Drawing.Size(335, 22)
        Me.StatusStrip2.TabIndex = 62
        Me.StatusStrip2.Text = "StatusStrip2"
        '
        'lblStatus
        '
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(29, 17)
        Me.lblStatus.Text = "N/A"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.cmdInternalIPSet)
        Me.GroupBox3.Controls.Add(Me.Label1)
        Me.GroupBox3.Controls.Add(Me.txtNewInternal_IP)
        Me.GroupBox3.Location = New System.Drawing.Point(12, 300)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(307, 57)
        Me.GroupBox3.TabIndex = 0
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "New IP To Set"
        '
        'txtNicName
        '
        Me.txtNicName.Location = New System.Drawing.Point(51, 23)
        Me.txtNicName.Name = "txtNicName"
        Me.txtNicName.ReadOnly = True
        Me.txtNicName.Size = New System.Drawing.Size(244, 20)
        Me.txtNicName.TabIndex = 59
        Me.txtNicName.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(15, 26)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(23, 13)
        Me.Label9.TabIndex = 60
        Me.Label9.Text = "Nic"
        '
        'frmChangeIpAddress
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(335, 393)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.StatusStrip2)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmChangeIpAddress"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Change IP Address"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.StatusStrip2.ResumeLayout(False)
        Me.StatusStrip2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents cmdInternalIPSet As Windows.Forms.Button
    Friend WithEvents txtOldInternal_IP As Windows.Forms.TextBox
    Friend WithEvents cmdInternalIP_Get As Windows.Forms.Button
    Friend WithEvents Label5 As Windows.Forms.Label
    Friend WithEvents txtNewInternal_IP As Windows.Forms.TextBox
    Friend WithEvents Label1 As Windows.Forms.Label
    Friend WithEvents txtNicDescription As Windows.Forms.TextBox
    Friend WithEvents Label2 As Windows.Forms.Label
    Friend WithEvents txtNicMacAddress As Windows.Forms.TextBox
    Friend WithEvents Label3 As Windows.Forms.Label
    Friend WithEvents txtNicID As Windows.Forms.TextBox
    Friend WithEvents Label4 As Windows.Forms.Label
    Friend WithEvents GroupBox1 As Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As Windows.Forms.GroupBox
    Friend WithEvents StatusStrip2 As Windows.Forms.StatusStrip
    Friend WithEvents lblStatus As Windows.Forms.ToolStripStatusLabel
    Friend WithEvents txtIp_Address_Id As Windows.Forms.TextBox
    Friend WithEvents txtDhcp_Network_Id As Windows.Forms.TextBox
    Friend WithEvents Label6 As Windows.Forms.Label
    Friend WithEvents Label7 As Windows.Forms.Label
    Friend WithEvents Label8 As Windows.Forms.Label
    Friend WithEvents txtPool_Id As Windows.Forms.TextBox
    Friend WithEvents GroupBox3 As Windows.Forms.GroupBox
    Friend WithEvents txtDhcp_Network As Windows.Forms.TextBox
    Friend WithEvents txtPool As Windows.Forms.TextBox
    Friend WithEvents txtIp_Address As Windows.Forms.TextBox
    Friend WithEvents txtNicName As Windows.Forms.TextBox
    Friend WithEvents Label9 As Windows.Forms.Label
End Class
