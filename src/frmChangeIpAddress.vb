' Finds the local network card and the router entries tied to one internal IPv4 address, then
' moves the router's address, IP pool and DHCP network to a new address. LoadTheForm takes the old
' address, keeps its first three octets in msSubNet, fills the form through ReadEverything and
' then blocks in ShowDialog until the user closes it. ReadNic matches a card through WMI and the
' Tcpip registry keys, while NetworkRead, ReadIpPool and ReadDhcpNetwork pull router tables
' through the shared moConnection and keep the matching row ids in hidden text boxes. The Set
' button rewrites the DHCP network, then the pool, and last runs a self-removing router script
' that changes the address. The caller gets the new address, the card name and mbOK back through
' LoadTheForm's ByRef parameters.
Imports Microsoft.Win32
Imports Microsoft.Win32.Registry
Imports System.Net.NetworkInformation
Imports System.Management
Imports System.Threading
Imports tik4net
Public Class frmChangeIpAddress
    ''' <summary>
    ''' Module name passed to every error-log call so entries show which form raised them.
    ''' </summary>
    Private msModuleName As String = "frmChangeIpAddress"
    ''' <summary>
    ''' Becomes True only after the address script has been run from the Set button; LoadTheForm
    ''' returns it, so closing the form any other way reports False.
    ''' </summary>
    Dim mbOK As Boolean = False
    Dim msSubNet As String = ""
    ''' <summary>
    ''' Router .id of the ChangeIpAddress script, set before the worker thread starts and read by
    ''' ChangeInternalIP on that thread.
    ''' </summary>
    Dim msScriptID As String
#Region "Set Status"
    ''' <summary>
    ''' Returns True when the label was updated; Invalidate plus Refresh repaint at once so the text
    ''' shows while the synchronous router reads below still hold the UI thread.
    ''' </summary>
    Function SetStatus(ByVal sText As String, Optional ByVal cBackColor As Color = Nothing) As Boolean

        SetStatus = False
        Try
            lblStatus.Text = sText
            ' An omitted colour arrives as the default Color value, which equals Nothing here and
            ' falls back to the normal button face.
            If cBackColor = Nothing Then
                lblStatus.BackColor = SystemColors.ButtonFace
            Else
                lblStatus.BackColor = cBackColor
            End If
            lblStatus.Invalidate()
            Refresh()

            SetStatus = True
        Catch ex As Exception
            modError.WriteToErrorLog(msModuleName, "SetStatus", ex.Message, Erl, "", False)
        End Try

    End Function
#End Region

    ''' <summary>
    ''' Empties the card and router fields so that a read which finds no match leaves its boxes
    ''' blank rather than showing values from a previous read.
    ''' </summary>
    Private Sub ClearControls()
        txtNicDescription.Text = ""
        txtNicMacAddress.Text = ""
        txtNicID.Text = ""
        txtIp_Address.Text = ""
        txtIp_Address_Id.Text = ""
        txtPool.Text = ""
        txtPool_Id.Text = ""
        txtDhcp_Network.Text = ""
        txtDhcp_Network_Id.Text = ""
    End Sub

    Private Sub frmChangeIpAddress_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    ''' <summary>
    ''' NewIP and sNIC are outputs filled only after the modal dialog closes; the return value is
    ''' mbOK, and the cursor is restored in Finally even on error.
    ''' </summary>
    Function LoadTheForm(ByRef OldIP As String, ByRef CallingForm As Form, Optional ByRef NewIP As String = "", Optional ByRef sNIC As String = "") As Boolean
        LoadTheForm = False
        Try

            ClearControls()
            txtOldInternal_IP.Text = OldIP
            '-----------------
            Dim iIndex As Integer = InStr(txtOldInternal_IP.Text, ".")
            iIndex = InStr(iIndex + 1, txtOldInternal_IP.Text, ".")
            iIndex = InStr(iIndex + 1, txtOldInternal_IP.Text, ".")
            msSubNet = txtOldInternal_IP.Text.Substring(0, iIndex)
            '------------------
            ReadEverything()
            '------------------
            Me.ShowDialog(CallingForm)
            ' ShowDialog has returned by this point, so these boxes hold whatever the user left in
            ' them.
            NewIP = txtNewInternal_IP.Text
            sNIC = txtNicName.Text
            LoadTheForm = mbOK
        Catch ex As Exception
            modError.WriteToErrorLog(msModuleName, "LoadTheForm", ex.Message, Erl, "", False)
        Finally
            MouseGo(Me)
        End Try
    End Function
    ''' <summary>
    ''' Each read leaves its boxes empty when nothing matches; the card is read first, then the
    ''' router address, pool and DHCP network, all against the old address.
    ''' </summary>
    Private Sub ReadEverything()
        ClearControls()
        ReadNic()
        NetworkRead()
        ReadIpPool()
        ReadDhcpNetwork()
        txtNewInternal_IP.Focus()
        SetStatus("Done")
    End Sub
    ''' <summary>
    ''' For each interface the description is mapped through WMI to its SettingID GUID, which names
    ''' the interface's Tcpip registry key; a DHCP card matches when its leased address contains
    ''' msSubNet, a static one when any multi-string IPAddress entry does, and the first match stops
    ''' the search.
    ''' </summary>
    Private Sub ReadNic()
        Try
            Dim nics() As NetworkInterface = NetworkInterface.GetAllNetworkInterfaces


            For Each nic In nics
                'What Is the Descrition for the Nic
                Dim sDescription As String = nic.Description
                'What is the settingID
                Dim sSettingID As String = GetLeaseInfo(sDescription)

                'Is DHCP enabled for this card?
                Dim sIsDhcpEnabled As String = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SYSTEM\CurrentControlSet\services\Tcpip\Parameters\Interfaces\" & sSettingID, "EnableDHCP", "").ToString

                Dim sDhcpIp As String = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SYSTEM\CurrentControlSet\services\Tcpip\Parameters\Interfaces\" & sSettingID, "DhcpIPAddress", "").ToString

                Dim MyKey As RegistryKey = Registry.LocalMachine.OpenSubKey("SYSTEM\CurrentControlSet\services\Tcpip\Parameters\Interfaces\" & sSettingID)

                Dim MyIP As Object
                Dim MyIPs As Object
                ' ReturnIPs fills MyIPs only when IPAddress is stored as a multi-string; a single
                ' string goes to MyIP, which the static-address test below does not look at.
                If ReturnIPs(MyKey, MyIP, MyIPs) = True Then
                End If
                ' The key from OpenSubKey is closed on each pass; it is Nothing when the GUID has
                ' no Tcpip key.
                If MyKey IsNot Nothing Then MyKey.Close()

                '---------------Try to find nic-------------------------------

                Dim bFoundTheNic As Boolean = False
                'If its dhcp
                If sIsDhcpEnabled = "1" Then
                    If sDhcpIp.Contains(msSubNet) Then
                        bFoundTheNic = True
                    End If

                Else
                    If MyIPs Is Nothing Then

                    Else

                        For Each sIp As String In MyIPs
                            If sIp.Contains(msSubNet) Then
                                bFoundTheNic = True
                            End If
                        Next

                    End If

                End If
                ' Only the first matching card is written to the form, because Exit For ends the
                ' loop.
                If bFoundTheNic Then
                    txtNicName.Text = nic.Name
                    txtNicDescription.Text = sDescription
                    txtNicID.Text = sSettingID
                    txtNicMacAddress.Text = nic.GetPhysicalAddress.ToString
                    Exit For
                End If
                '------------------------------------------------------------
            Next

        Catch ex As Exception
            modError.WriteToErrorLog(msModuleName, "ReadNic", ex.Message, Erl, "", False)
        End Try

    End Sub
    ''' <summary>
    ''' Returns False when the key is Nothing or has no ipaddress value, since GetValueKind then
    ''' throws and the exception is discarded.
    ''' </summary>
    Private Function ReturnIPs(ByRef MyKey As RegistryKey, ByRef MyIP As String, ByRef MyIPs() As String) As Boolean
        ReturnIPs = False
        Try
            Select Case MyKey.GetValueKind("ipaddress")
                Case RegistryValueKind.String
                    MyIP = MyKey.GetValue("ipaddress")
                Case RegistryValueKind.MultiString
                    MyIPs = MyKey.GetValue("ipaddress")
            End Select
            ReturnIPs = True
        Catch ex As Exception

        End Try
    End Function
    Private Sub GetNicFromRegistry()
        'Get the tcpip guids
        Try
            Using sTcpip As RegistryKey = Registry.LocalMachine.OpenSubKey("SYSTEM\CurrentControlSet\services\Tcpip\Parameters\Interfaces")
                For Each SubKey As String In sTcpip.GetSubKeyNames()
                    Dim MyKey As RegistryKey = Registry.LocalMachine.OpenSubKey("SYSTEM\CurrentControlSet\services\Tcpip\Parameters\Interfaces\" & SubKey)
                    Dim bisDhcp = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SYSTEM\CurrentControlSet\services\Tcpip\Parameters\Interfaces\" & SubKey.ToString, "EnableDHCP", "").ToString
                    Dim bisDhcp2 = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SYSTEM\CurrentControlSet\services\Tcpip\Parameters\Interfaces\" & SubKey.ToString, "DhcpIPAddress", "").ToString
                    Dim bisStatic = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SYSTEM\CurrentControlSet\services\Tcpip\Parameters\Interfaces\" & SubKey.ToString, "IPAddress", "").ToString

                Next

            End Using


        Catch ex As Exception
            modError.WriteToErrorLog(msModuleName, "GetNicFromRegistry", ex.Message, Erl, "", False)
        End Try
    End Sub
    ''' <summary>
    ''' Backslashes and single quotes are escaped so the description fits inside the WQL string
    ''' literal; returns the SettingID of the last matching adapter, or "" when none matches or the
    ''' query fails.
    ''' </summary>
    Private Function GetLeaseInfo(ByVal NicDescription As String) As String
        GetLeaseInfo = ""

        Try
            'Query for a particular NIC found in the registry using it's description.
            Dim sEscapedDescription As String = NicDescription.Replace("\", "\\").Replace("'", "\'")
            Dim MoSearcher As New ManagementObjectSearcher("root\CIMV2", "SELECT * FROM Win32_NetworkAdapterConfiguration Where Description = '" & sEscapedDescription & "'")
            If MoSearcher Is Nothing Then Exit Function
            For Each ManObj As ManagementObject In MoSearcher.Get
                GetLeaseInfo = ReturnString(ManObj("SettingID"))
            Next
        Catch ex As Exception

        End Try
    End Function
    Private Sub GetNetworkCards()

    End Sub
    Private Sub NetworkRead()

        Try


            If moConnection.IsOpened = True Then

                SetStatus("Reading Internal Network...", Color.Yellow)

                Dim aTable As New DataTable
                MikrotikToDataTable(moConnection, aTable, Mikrotik_Module_Enum.IP_Addresses)
                If aTable.Rows.Count > 0 Then
                    For Each drW As DataRow In aTable.Rows
                        Dim sAddress As String = drW("address").ToString
                        If sAddress.StartsWith(txtOldInternal_IP.Text & "/") Then
                            ' The row's .id is kept for later writes, and the interface name is
                            ' what is shown in txtIp_Address.
                            txtIp_Address_Id.Text = drW(".id").ToString
                            txtIp_Address.Text = drW("interface").ToString
                        End If
                    Next
                End If
            End If

        Catch ex As Exception
            modError.WriteToErrorLog(msModuleName, "NetworkRead", ex.Message, Erl, "", False)
        End Try
    End Sub
    ''' <summary>
    ''' Pool rows are matched by msSubNet appearing anywhere in ranges; with no Exit For, the last
    ''' matching row is the one kept.
    ''' </summary>
    Private Sub ReadIpPool()
        Try


            SetStatus("Reading IP Pool...", Color.Yellow)
            Dim aTable As New DataTable
            MikrotikToDataTable(moConnection, aTable, Mikrotik_Module_Enum.IpPool)

            If aTable.Rows.Count > 0 Then

                For Each drW As DataRow In aTable.Rows
                    Dim sText As String = drW("ranges").ToString

                    If sText.Contains(msSubNet) Then

                        txtPool_Id.Text = drW(".id").ToString
                        txtPool.Text = drW("ranges").ToString


                    End If
                Next

            End If

        Catch ex As Exception
            modError.WriteToErrorLog(msModuleName, "ReadIpPool", ex.Message, Erl, "", False)
        End Try

    End Sub
    ''' <summary>
    ''' The gateway column may list several addresses separated by commas, and one must equal the
    ''' old address exactly; the last matching row wins.
    ''' </summary>
    Private Sub ReadDhcpNetwork()
        Try


            SetStatus("Reading DHCP...", Color.Yellow)
            Dim aTable As New DataTable
            MikrotikToDataTable(moConnection, aTable, Mikrotik_Module_Enum.IP_DhcpServer_Network)


            If aTable.Rows.Count > 0 Then

                For Each drW As DataRow In aTable.Rows
                    Dim sText As String = drW("gateway").ToString

                    If sText.Split(","c).Contains(txtOldInternal_IP.Text) Then

                        txtDhcp_Network_Id.Text = drW(".id").ToString
                        txtDhcp_Network.Text = drW("address").ToString


                    End If
                Next

            End If
        Catch ex As Exception
            modError.WriteToErrorLog(msModuleName, "ReadIpPool", ex.Message, Erl, "", False)
        End Try
    End Sub
    Private Sub cmdInternalIP_Get_Click(sender As Object, e As EventArgs) Handles cmdInternalIP_Get.Click
        ReadEverything()
    End Sub

    Private Sub cmdInternalIP_Set_Click(sender As Object, e As EventArgs) Handles cmdInternalIPSet.Click
        Try

            Dim oNewAddress As System.Net.IPAddress = Nothing
            ' Only IPv4 text is accepted, because the steps below cut the address at its last dot.
            If Not System.Net.IPAddress.TryParse(txtNewInternal_IP.Text, oNewAddress) OrElse oNewAddress.AddressFamily <> System.Net.Sockets.AddressFamily.InterNetwork Then
                MsgBox("Invalid IP address")
                Exit Sub
            End If

            MouseWait(Me)

            Dim bIsOk As Boolean = False
            Dim sRemark As String = ""
            'Old
            Dim sOldIP As String = txtOldInternal_IP.Text
            Dim iIndex As Integer = InStrRev(txtOldInternal_IP.Text, ".")
            Dim sOldPart As String = txtOldInternal_IP.Text.Substring(0, iIndex)
            Dim sOldAddressSubnet As String = sOldIP & "/24"
            'New
            Dim sNewIP As String = txtNewInternal_IP.Text
            Dim iIndex2 As Integer = InStrRev(txtNewInternal_IP.Text, ".")
            Dim sNewPart As String = txtNewInternal_IP.Text.Substring(0, iIndex2)
            Dim sNewDhcp As String = txtNewInternal_IP.Text.Substring(0, iIndex2) & "0/24"
            Dim sNewAddressSubnet As String = sNewIP & "/24"

            '------------------------------------------------------------------------------------------------------------
            Dim oDhcp_Network As New Ip_DhcpServer_Network_Structure
            ' Uses the .id found by ReadDhcpNetwork; the new address becomes both DNS server and
            ' gateway for the network.
            oDhcp_Network.id = txtDhcp_Network_Id.Text
            oDhcp_Network.dns_server = sNewIP
            oDhcp_Network.address = sNewDhcp
            oDhcp_Network.gateway = sNewIP

            If WriteToMikrotik(moConnection, Mikrotik_Module_Enum.IP_DhcpServer_Network, oDhcp_Network, sRemark, True) Then
                bIsOk = True
            Else
                MsgBox(sRemark)

            End If
            '------------------------------------------------------------------------------------------------------------
            If bIsOk Then
                sRemark = ""
                Dim oPool As New IpPool_Structure
                oPool.id = txtPool_Id.Text
                oPool.ranges = txtPool.Text.Replace(sOldPart, sNewPart)

                If WriteToMikrotik(moConnection, Mikrotik_Module_Enum.IpPool, oPool, sRemark, True) Then
                    bIsOk = True
                Else
                    bIsOk = False
                    MsgBox(sRemark)

                End If


            End If

            'Address needs to go last
            If bIsOk Then
                sRemark = ""
                Dim oScript As New Script_Structure
                oScript.name = "ChangeIpAddress"
                ' The router entry is found as the old address with "/24", and it becomes the typed
                ' address with "/24".
                oScript.source = "/ip address set address=" & sNewAddressSubnet & " [find address=""" & sOldAddressSubnet & """]" & vbCrLf
                ' The script's second command deletes the script by name once the address has been
                ' set, so no ChangeIpAddress entry is left on the router.
                oScript.source = oScript.source & "/system script remove [/system script find name=ChangeIpAddress] " & vbCrLf
                If InsertOrUpdateScriptEntry(moConnection, oScript, sRemark) Then
                    Dim aTable As New DataTable
                    ' The scripts table is read back to learn the .id the router gave the script,
                    ' which ChangeInternalIP needs to run it.
                    MikrotikToDataTable(moConnection, aTable, Mikrotik_Module_Enum.Scripts)
                    If aTable.Rows.Count > 0 Then
                        For Each drW As DataRow In aTable.Rows
                            If drW("name") = oScript.name Then
                                msScriptID = drW(".id")
                                Dim oThread As System.Threading.Thread

                                ' The UI thread keeps pumping messages while the worker runs the
                                ' script and calls Abort once more than 5 seconds have passed;
                                ' either way mbOK is then set and the form closes.
                                oThread = New Threading.Thread(AddressOf ChangeInternalIP)
                                oThread.Start()
                                Dim dTime1 As Date = Now()
                                While oThread.IsAlive
                                    My.Application.DoEvents()
                                    If DateDiff(DateInterval.Second, dTime1, Now) > 5 Then
                                        oThread.Abort()
                                    End If
                                End While
                                mbOK = True
                                Me.Close()
                            End If
                        Next
                    End If
                Else
                    MsgBox(sRemark)
                End If

            End If

            ' Reached on every path that did not throw, including the ones where a write failed
            ' and its remark was shown.
            SetStatus("Done")

        Catch ex As Exception
            modError.WriteToErrorLog(msModuleName, "cmdInternalIP_Set_Click", ex.Message, Erl, "", False)
        End Try
    End Sub

    ''' <summary>
    ''' Runs the stored script by its .id through /system/script/run on the shared connection; any
    ''' exception is caught and discarded here, and the Set handler goes on the same way once the
    ''' thread ends.
    ''' </summary>
    Private Sub ChangeInternalIP()

        Try

            Dim cmd1 As ITikCommand = moConnection.CreateCommandAndParameters("/system/script/run",
                    ".id", msScriptID)
            cmd1.ExecuteNonQuery()
        Catch ex As Exception

        End Try

    End Sub


End Class
