' Generates RouterOS script text and reads and writes router configuration through the tik4net API
' on a connection that callers pass in, usually the shared moConnection. ConnectedToRouter opens
' that connection from saved settings and must succeed before anything else; of the readers, only
' MikrotikToDataTable and MikrotikToStructure check that the connection is open. Writes start from
' the public structures: StructureToStringArray reflects their fields into a flat name/value
' array, and AddKeyValueToArray renames each field into its RouterOS parameter. ReturnPath,
' BasePath and RemovePath map Mikrotik_Module_enum to the menu path for each call. Every routine
' catches its own exceptions and reports a failure as False or an empty string, not by throwing.
Imports tik4net
Imports tik4net.objects


Module modMikrotik
    ''' <summary>
    ''' Passed as the source name in each WriteToErrorLog call in this module.
    ''' </summary>
    Private msModuleName As String = "modMikrotik"
    ''' <summary>
    ''' Created when the module loads but not opened here; ConnectedToRouter or ConnectToRouter
    ''' opens it. Every routine that takes a connection ByRef can be given this instance.
    ''' </summary>
    Public moConnection As tik4net.ITikConnection = tik4net.ConnectionFactory.CreateConnection(tik4net.TikConnectionType.Api_v2)

    ''' <summary>
    ''' Selects the suffix that ReFormatIpAddress adds after the last dot of an address: Zero adds
    ''' "0", Sub_e adds nothing, Zero24 adds "0/24" and Ip24 adds "1/24".
    ''' </summary>
    Public Enum ReFormat_e
        Zero
        Sub_e
        Zero24
        Ip24

    End Enum

    ''' <summary>
    ''' Chooses the script body built by MakeMikrotikScript. ReturnScriptName has router-side names
    ''' for five of the seven values; the two Move values fall through to an empty name.
    ''' </summary>
    Public Enum Script_enum
        Auto_Upgrade_Firmware_Script
        Script_Backup_And_FTP
        Script_Update_Address_List_Good_Places
        Backup_And_Email
        Backup_To_Date_Now
        MoveIpFirewallFilters_BadPlaces
        MoveBlockDnsRequestFromWAN

    End Enum

    ''' <summary>
    ''' Maps a Script_enum value to the name the script is stored under on the router. Values
    ''' without a Case return the initial empty string.
    ''' </summary>
    Public Function ReturnScriptName(MyScript As Script_enum) As String
        Dim sReturn As String = ""
        Try

            Select Case MyScript
                Case Script_enum.Backup_And_Email
                    sReturn = "Script_Backup_And_EMail"
                Case Script_enum.Auto_Upgrade_Firmware_Script
                    sReturn = "Auto_Upgrade_Firmware_Script"
                Case Script_enum.Script_Backup_And_FTP
                    sReturn = "Script_Backup_And_FTP"
                Case Script_enum.Script_Update_Address_List_Good_Places
                    ' The stored name uses hyphens where the enum name has underscores, so lookups
                    ' on the router must use this exact text and not the enum name.
                    sReturn = "Script_Update_Address-List_Good-Places"
                Case Script_enum.Backup_To_Date_Now
                    sReturn = "Script_Backup_To_Date_Now"


            End Select

        Catch ex As Exception
            Call WriteToErrorLog(msModuleName, "ReturnScriptName", ex.Message, Erl, "", False)
        End Try
        Return sReturn
    End Function

    ''' <summary>
    ''' Returns RouterOS script source as CRLF-separated lines for the chosen script. The FTP
    ''' variants read the server, user and password settings at build time and write them into the
    ''' script text, so changing a setting requires the script to be rebuilt and stored again. An
    ''' enum value without a Case returns an empty string.
    ''' </summary>
    Public Function MakeMikrotikScript(WhatScript As Script_enum) As String
        Dim sReturn As String = ""
        Try

            Select Case WhatScript
                Case Script_enum.Backup_To_Date_Now
                    ' Local backup writes a binary backup and a text export under one fixed name,
                    ' so each run replaces the files of the previous run.
                    sReturn &= "#Automated Backup To Local." & vbCrLf
                    sReturn &= vbCrLf
                    sReturn &= ":log info message=""System backup starting"";" & vbCrLf
                    sReturn &= vbCrLf
                    sReturn &= "# Backup the data" & vbCrLf
                    sReturn &= "/system backup save name=ZendeRel" & vbCrLf
                    sReturn &= "/export file=ZendeRel" & vbCrLf
                    sReturn &= vbCrLf
                    sReturn &= ":log info message=""Backup Procedure Finished."";" & vbCrLf

                Case Script_enum.Backup_And_Email
                    sReturn &= "#Automated Backup And EMail." & vbCrLf
                    sReturn &= vbCrLf
                    sReturn &= ":log info message=""System backup starting"";" & vbCrLf
                    sReturn &= vbCrLf
                    sReturn &= "# Set local variables" & vbCrLf
                    ' These locals are read on the router when the script runs, not by this
                    ' program. They are combined later into the file name and the mail body.
                    sReturn &= ":local backupMyOsVersion ([/system resource get version])" & vbCrLf
                    sReturn &= ":local backupMyRouterName ([/system identity get name])" & vbCrLf
                    sReturn &= ":local backupMyRouterModel ([/system router get model])" & vbCrLf
                    sReturn &= vbCrLf
                    sReturn &= "# Get the default gateway IP address" & vbCrLf
                    sReturn &= ":local backupMyID [/ip route find dst-address=0.0.0.0/0 active=yes ]" & vbCrLf
                    sReturn &= ":local backupMyDefaultGateway [/ip route get $backupMyID gateway ]" & vbCrLf
                    sReturn &= vbCrLf
                    sReturn &= "# Set $backupMyFormatedDate to format YYYY-MM-DD" & vbCrLf
                    ' Converts the router clock date, laid out as a three-letter month, a slash, a
                    ' two-digit day, a slash and the year, into year-month-day. The month
                    ' abbreviation is found in this list, and one is added to its index. For
                    ' example "apr" has index 3, giving mm 4, which is padded to "04".
                    sReturn &= ":local months (""jan"",""feb"",""mar"",""apr"",""may"",""jun"",""jul"",""aug"",""sep"",""oct"",""nov"",""dec"");" & vbCrLf
                    sReturn &= ":local backupMyFormatedDate [/system clock get date]" & vbCrLf
                    sReturn &= ":local month [ :pick $backupMyFormatedDate 0 3 ];" & vbCrLf
                    sReturn &= ":local mm ([ :find $months $month -1 ] + 1);" & vbCrLf
                    sReturn &= ":if ($mm < 10) do={ :set mm (""0"" . $mm); }" & vbCrLf
                    ' Takes characters 7 to 10 as the year and 4 to 5 as the day, then builds
                    ' year-mm-day.
                    sReturn &= ":set backupMyFormatedDate ([:pick $backupMyFormatedDate 7 11] . ""-"" . $mm . ""-"" . [:pick $backupMyFormatedDate 4 6])" & vbCrLf
                    sReturn &= vbCrLf
                    sReturn &= "# Set file name for system backup = file name will be RouterName_Model_OS_DefaultGateway_Date.backup" & vbCrLf
                    ' Joins name, model, OS version, gateway and date with underscores. The loop
                    ' that follows then rewrites the result character by character into a name
                    ' safe to use as a file name.
                    sReturn &= ":local HoldMyBackupFileName ($backupMyRouterName.""_"".$backupMyRouterModel.""_"".$backupMyOsVersion.""_"".$backupMyDefaultGateway.""_"".$backupMyFormatedDate)" & vbCrLf
                    sReturn &= ":local MyBackupFileName" & vbCrLf
                    ' Each character is copied to MyBackupFileName. Spaces, hyphens and dots
                    ' become underscores, and parentheses are dropped. For example an OS version
                    ' "7.1 (stable)" becomes "7_1__stable": the dot gives "_", the space gives
                    ' "_", and "(" and ")" give nothing.
                    sReturn &= ":for i from=0 to=([:len $HoldMyBackupFileName] - 1) do={ " & vbCrLf
                    sReturn &= "  :local char [:pick $HoldMyBackupFileName $i]" & vbCrLf
                    sReturn &= "  :if ($char = "" "") do={" & vbCrLf
                    sReturn &= "    :set $char ""_""" & vbCrLf
                    sReturn &= "  }" & vbCrLf
                    sReturn &= "  :if ($char = ""-"") do={" & vbCrLf
                    sReturn &= "    :set $char ""_""" & vbCrLf
                    sReturn &= "  }" & vbCrLf
                    sReturn &= "  :if ($char = ""("") do={" & vbCrLf
                    sReturn &= "    :set $char """"" & vbCrLf
                    sReturn &= "  }" & vbCrLf
                    sReturn &= "  :if ($char = "")"") do={" & vbCrLf
                    sReturn &= "    :set $char """"" & vbCrLf
                    sReturn &= "  }" & vbCrLf
                    sReturn &= "  :if ($char = ""."") do={" & vbCrLf
                    sReturn &= "    :set $char ""_""" & vbCrLf
                    sReturn &= "  }" & vbCrLf
                    sReturn &= "  :set MyBackupFileName ($MyBackupFileName . $char)" & vbCrLf
                    sReturn &= "}" & vbCrLf
                    sReturn &= ":put $MyBackupFileName" & vbCrLf
                    sReturn &= vbCrLf
                    sReturn &= vbCrLf
                    sReturn &= "# Backup the data" & vbCrLf
                    ' The backup and the export share the sanitized name. The export produces a
                    ' .rsc file, which is why the mail attachment adds ".rsc" to the same name.
                    sReturn &= "/system backup save name=$MyBackupFileName" & vbCrLf
                    sReturn &= "/export file=$MyBackupFileName" & vbCrLf
                    sReturn &= vbCrLf
                    sReturn &= vbCrLf
                    sReturn &= ":local body" & vbCrLf
                    ' The body collects one "label = value" line per field, each ending with a CR
                    ' LF escape that RouterOS expands inside the string.
                    sReturn &= ":set $body ($body . ""OS version = $backupMyOsVersion"" . ""\r\n"")" & vbCrLf
                    sReturn &= ":set $body ($body . ""Router Name = $backupMyRouterName"" . ""\r\n"")" & vbCrLf
                    sReturn &= ":set $body ($body . ""Router Model = $backupMyRouterModel"" . ""\r\n"")" & vbCrLf
                    sReturn &= ":set $body ($body . ""Default Gateway = $backupMyDefaultGateway"" . ""\r\n"")" & vbCrLf
                    sReturn &= vbCrLf
                    sReturn &= "# Upload the backup" & vbCrLf
                    sReturn &= ":log info message=""EMailing system backup.""" & vbCrLf
                    ' Sends the exported .rsc file as an attachment. The subject carries the
                    ' router name and the default gateway so the mails can be told apart.
                    sReturn &= "/tool e-mail send to=""backups@mail.example"" subject=""Mikrotik Backup of $backupMyRouterName @ $backupMyDefaultGateway"" body=""$body"" file=""$MyBackupFileName.rsc""" & vbCrLf
                    sReturn &= ":log info message=""EMailed system backup.""" & vbCrLf
                    sReturn &= vbCrLf
                    sReturn &= "# delay time to finish the upload - increase it if your backup file is big" & vbCrLf
                    ' Waits before the file removal so that the mail send can finish with the
                    ' attachment still on disk.
                    sReturn &= ":delay 10s;" & vbCrLf
                    sReturn &= vbCrLf
                    sReturn &= "# Delete files starting with Mikrotik_Backup- " & vbCrLf
                    sReturn &= "/file remove $MyBackupFileName" & vbCrLf
                    sReturn &= vbCrLf
                    sReturn &= ":log info message=""Backup Procedure Finished."";" & vbCrLf

                Case Script_enum.Auto_Upgrade_Firmware_Script
                    sReturn &= "#Automated Upgrade of Firmware and Routerboard." & vbCrLf
                    ' Installs any downloaded package update, runs the routerboard firmware
                    ' upgrade, then reboots. The reboot comes last so that both earlier steps are
                    ' applied before the restart.
                    sReturn &= " system package update install" & vbCrLf
                    sReturn &= " execute script=""/system routerboard upgrade""" & vbCrLf
                    sReturn &= " execute script=""/system reboot"""

                Case Script_enum.Script_Backup_And_FTP
                    sReturn &= "#Automated Backup To External Ftp." & vbCrLf
                    sReturn &= vbCrLf
                    sReturn &= ":log info message=""System backup starting"";" & vbCrLf
                    sReturn &= vbCrLf
                    sReturn &= "# ftp configuration" & vbCrLf
                    ' The setting value is placed between double quotes without escaping, so a
                    ' quote character in the stored value would end the RouterOS string early.
                    sReturn &= ":local backupftphost """ & GetSetting(My.Application.Info.AssemblyName, "Setting", "FtpServer", "") & """" & vbCrLf
                    sReturn &= ":local backupftpuser """ & GetSetting(My.Application.Info.AssemblyName, "Setting", "FtpUser", "") & """" & vbCrLf
                    sReturn &= ":local backupftppassword """ & GetSetting(My.Application.Info.AssemblyName, "Setting", "FtpPassword", "") & """" & vbCrLf
                    ' Uploads always go into this fixed remote folder, which the fetch destination
                    ' path below uses.
                    sReturn &= ":local backupftppath ""/Mikrotik_Backup""" & vbCrLf
                    sReturn &= vbCrLf
                    sReturn &= "# Set local variables" & vbCrLf
                    sReturn &= ":local backupMyOsVersion ([/system resource get version])" & vbCrLf
                    sReturn &= ":local backupMyRouterName ([/system identity get name])" & vbCrLf
                    sReturn &= ":local backupMyRouterModel ([/system router get model])" & vbCrLf
                    sReturn &= vbCrLf
                    sReturn &= "# Get the default gateway IP address" & vbCrLf
                    sReturn &= ":local backupMyID [/ip route find dst-address=0.0.0.0/0 active=yes ]" & vbCrLf
                    sReturn &= ":local backupMyDefaultGateway [/ip route get $backupMyID gateway ]" & vbCrLf
                    sReturn &= vbCrLf
                    sReturn &= "# Set $backupMyFormatedDate to format YYYY-MM-DD" & vbCrLf
                    sReturn &= ":local months (""jan"",""feb"",""mar"",""apr"",""may"",""jun"",""jul"",""aug"",""sep"",""oct"",""nov"",""dec"");" & vbCrLf
                    sReturn &= ":local backupMyFormatedDate [/system clock get date]" & vbCrLf
                    sReturn &= ":local month [ :pick $backupMyFormatedDate 0 3 ];" & vbCrLf
                    sReturn &= ":local mm ([ :find $months $month -1 ] + 1);" & vbCrLf
                    sReturn &= ":if ($mm < 10) do={ :set mm (""0"" . $mm); }" & vbCrLf
                    sReturn &= ":set backupMyFormatedDate ([:pick $backupMyFormatedDate 7 11] . ""-"" . $mm . ""-"" . [:pick $backupMyFormatedDate 4 6])" & vbCrLf
                    sReturn &= vbCrLf
                    sReturn &= "# Set file name for system backup = file name will be RouterName_Model_OS_DefaultGateway_Date.backup" & vbCrLf
                    ' Unlike the e-mail variant, this name is not sanitized and already ends in
                    ' ".rsc". The export, the upload source path and the removal therefore all use
                    ' the same complete file name.
                    sReturn &= ":local MyBackupFileName ($backupMyRouterName.""_"".$backupMyRouterModel.""_"".$backupMyOsVersion.""_"".$backupMyDefaultGateway.""_"".$backupMyFormatedDate."".rsc"")" & vbCrLf
                    sReturn &= vbCrLf
                    sReturn &= "# Backup the data" & vbCrLf
                    ' The binary backup line is written with a leading "#", so the router treats
                    ' it as a comment and only the text export is made and uploaded.
                    sReturn &= "#/system backup save name=$MyBackupFileName" & vbCrLf
                    sReturn &= "/export file=$MyBackupFileName" & vbCrLf
                    sReturn &= ":log info message=""System backup finished."";" & vbCrLf
                    sReturn &= vbCrLf
                    sReturn &= "# Upload the backup" & vbCrLf
                    sReturn &= ":log info message=""Uploading system backup.""" & vbCrLf
                    ' Uploads the export by FTP to the configured host, placing it at the remote
                    ' path under the same file name.
                    sReturn &= "/tool fetch address=""$backupftphost"" src-path=$MyBackupFileName user=""$backupftpuser"" mode=ftp password=""$backupftppassword"" dst-path=""$backupftppath/$MyBackupFileName"" upload=yes" & vbCrLf
                    sReturn &= vbCrLf
                    sReturn &= "# delay time to finish the upload - increase it if your backup file is big" & vbCrLf
                    ' Gives the upload time to finish before the local file is removed.
                    sReturn &= ":delay 5s;" & vbCrLf
                    sReturn &= vbCrLf
                    sReturn &= "# Delete files starting with Mikrotik_Backup- " & vbCrLf
                    sReturn &= "/file remove $MyBackupFileName" & vbCrLf
                    sReturn &= vbCrLf
                    sReturn &= ":log info message=""Backup Procedure Finished."";" & vbCrLf

                Case Script_enum.Script_Update_Address_List_Good_Places
                    ' The generated script downloads a text list by FTP. It then prunes the
                    ' "Good-Places" address list to addresses still found in the file, and adds
                    ' any new addresses the file lists.
                    sReturn &= ":log info message=""Script_Update_Address-List_Good-Places"";" & vbCrLf
                    sReturn &= vbCrLf
                    sReturn &= "#IP Address of router with existing address list(s)" & vbCrLf
                    sReturn &= ":local UGPftphost """ & GetSetting(My.Application.Info.AssemblyName, "Setting", "FtpServer", "") & """" & vbCrLf
                    sReturn &= ":local UGPftpuser """ & GetSetting(My.Application.Info.AssemblyName, "Setting", "FtpUser", "") & """" & vbCrLf
                    sReturn &= ":local UGPftppassword """ & GetSetting(My.Application.Info.AssemblyName, "Setting", "FtpPassword", "") & """" & vbCrLf
                    sReturn &= ":local UGPftppath ""/Mikrotik_Backup""" & vbCrLf
                    sReturn &= vbCrLf
                    ' Base name of the list file. ".txt" is added wherever it is used, both as the
                    ' remote source and as the local file name.
                    sReturn &= ":local UGPimportFile Good-Places-List" & vbCrLf
                    sReturn &= vbCrLf
                    ' Downloads the list into a local file of the same name, so it can be read
                    ' back through /file below.
                    sReturn &= "/tool fetch address=""$UGPftphost"" src-path=""$UGPftppath/$UGPimportFile.txt"" dst-path=""$UGPimportFile.txt"" user=$UGPftpuser password=$UGPftppassword mode=ftp" & vbCrLf
                    sReturn &= ":log info message=""File Downloaded Good-Places-List"";" & vbCrLf
                    sReturn &= vbCrLf
                    ' Reads the whole downloaded file into one string. The line parsing below then
                    ' works on this string.
                    sReturn &= ":local UGPfileContent [/file get [/file find name=""$UGPimportFile.txt""] contents]" & vbCrLf
                    sReturn &= ":local UGPcontentLength [:len $UGPfileContent];" & vbCrLf
                    sReturn &= ":log info message=""File Imported Good-Places-List = $UGPcontentLength"";" & vbCrLf
                    sReturn &= vbCrLf
                    sReturn &= vbCrLf
                    ' The update only runs when the downloaded text is longer than 500 characters.
                    ' A short or empty download is treated as failed, and the existing address
                    ' list is then left untouched.
                    sReturn &= ":if ($UGPcontentLength>500) do={" & vbCrLf
                    sReturn &= vbTab & ":log info message=""Downloaded List seems good."";" & vbCrLf
                    sReturn &= vbCrLf
                    sReturn &= vbTab & "#Declare Local Variables" & vbCrLf
                    sReturn &= vbTab & ":local UGPcontentLength [:len $UGPfileContent];" & vbCrLf
                    sReturn &= vbTab & ":local UGPlineEnd 0" & vbCrLf
                    sReturn &= vbTab & ":local UGPlineContent """"" & vbCrLf
                    sReturn &= vbTab & ":local UGPlastEnd 0" & vbCrLf
                    sReturn &= vbTab & ":local UGPaddressList 0" & vbCrLf
                    sReturn &= vbTab & ":local UGPaddressListEnd 0" & vbCrLf
                    sReturn &= vbTab & ":local UGPipAddress """"" & vbCrLf
                    sReturn &= vbTab & ":local UGPipAddressStart 0" & vbCrLf
                    sReturn &= vbTab & ":local UGPipAddressEnd 0" & vbCrLf
                    sReturn &= vbTab & ":local UGPlineLength 0" & vbCrLf
                    sReturn &= vbTab & ":local UGPlineComment """"" & vbCrLf
                    sReturn &= vbTab & ":local UGPlineCommentStart 0" & vbCrLf
                    sReturn &= vbCrLf
                    sReturn &= vbCrLf
                    sReturn &= vbTab & ":log info message=""Removing Old Unwanted Entries"";   " & vbCrLf
                    sReturn &= vbTab & ":local UGPIpPosition 0" & vbCrLf
                    sReturn &= vbTab & ":local UGPCurrentIP """"" & vbCrLf
                    ' Visits every address-list entry on the router but acts only on those in the
                    ' "Good-Places" list.
                    sReturn &= vbTab & ":foreach i in=[/ip firewall address-list find] do={" & vbCrLf
                    ' This statement evaluates the list name and throws the result away; the test
                    ' on the next line does the actual check.
                    sReturn &= vbTab & "  [/ip firewall address-list get $i list]" & vbCrLf
                    sReturn &= vbTab & "  :if ([/ip firewall address-list get $i list] =""Good-Places"") do={" & vbCrLf
                    sReturn &= vbTab & vbTab & ":set UGPCurrentIP [/ip firewall address-list get $i address]" & vbCrLf
                    sReturn &= vbTab & vbTab & ":set UGPIpPosition [:find $UGPfileContent $UGPCurrentIP]" & vbCrLf
                    ' :find gives an empty value when nothing matches, so a length of zero means
                    ' the address is gone from the file and the entry is removed.
                    sReturn &= vbTab & vbTab & ":if ([:len $UGPIpPosition] = 0) do={" & vbCrLf
                    sReturn &= vbTab & vbTab & vbTab & "/ip firewall address-list remove $i" & vbTab & vbCrLf
                    sReturn &= vbTab & vbTab & "}" & vbCrLf
                    sReturn &= vbTab & "  }" & vbCrLf
                    sReturn &= vbTab & "}" & vbCrLf
                    sReturn &= vbCrLf
                    sReturn &= vbCrLf
                    sReturn &= vbTab & ":log info message=""Importing New Entries"";   " & vbCrLf
                    ' Splits the file text into lines and handles one line per pass. UGPlastEnd
                    ' marks where the next line starts.
                    sReturn &= vbTab & ":while ($UGPlineEnd < $UGPcontentLength) do={" & vbCrLf
                    sReturn &= vbCrLf
                    ' The Visual Basic literal places a real line-feed character inside the quoted
                    ' RouterOS string, so :find searches for the line break itself and not for an
                    ' escape sequence.
                    sReturn &= vbTab & vbTab & ":set UGPlineEnd [:find $UGPfileContent """ & vbLf & """ $UGPlastEnd]" & vbCrLf
                    ' When no further line break exists, the line end is set to the text length.
                    ' This takes the last line, which has no newline, and also ends the loop.
                    sReturn &= vbTab & vbTab & ":if ([:len $UGPlineEnd] = 0) do={" & vbCrLf
                    sReturn &= vbTab & vbTab & vbTab & ":set UGPlineEnd $UGPcontentLength" & vbTab & vbCrLf
                    sReturn &= vbTab & vbTab & "}" & vbCrLf
                    sReturn &= vbTab & vbTab & ":set UGPlineContent [:pick $UGPfileContent $UGPlastEnd $UGPlineEnd]" & vbCrLf
                    ' Skips past the line feed so the next search starts on the following line. A
                    ' carriage return before the feed stays part of the line, at the end of the
                    ' comment.
                    sReturn &= vbTab & vbTab & ":set UGPlastEnd ($UGPlineEnd +1)" & vbCrLf
                    sReturn &= vbTab & vbTab & ": if ($UGPlineContent !="""") do={" & vbCrLf
                    sReturn &= vbTab & vbTab & vbTab & ":set UGPlineLength [:len $UGPlineContent]" & vbTab & vbCrLf
                    sReturn &= vbTab & vbTab & vbTab & ":set UGPaddressListEnd [:find $UGPlineContent ""="" -1]" & vbTab & vbCrLf
                    sReturn &= vbTab & vbTab & vbTab & ":set UGPaddressList [:pick $UGPlineContent 0 $UGPaddressListEnd]" & vbTab & vbCrLf
                    sReturn &= vbTab & vbTab & vbTab & ":set UGPipAddressEnd [:find $UGPlineContent ""|"" -1]" & vbTab & vbCrLf
                    sReturn &= vbTab & vbTab & vbTab & ":set UGPipAddressStart ($UGPaddressListEnd+1)" & vbTab & vbCrLf
                    sReturn &= vbTab & vbTab & vbTab & ":set UGPipAddress [:pick $UGPlineContent $UGPipAddressStart $UGPipAddressEnd]" & vbTab & vbCrLf
                    sReturn &= vbTab & vbTab & vbTab & ":set UGPlineCommentStart ($UGPipAddressEnd+1)" & vbTab & vbCrLf
                    sReturn &= vbTab & vbTab & vbTab & ":set UGPlineComment [:pick $UGPlineContent $UGPlineCommentStart $UGPlineLength]" & vbTab & vbCrLf
                    sReturn &= vbTab & vbTab & vbTab & "/ip firewall address-list" & vbTab & vbCrLf
                    ' Adds the address only when no entry with that address exists in any address
                    ' list. Rerunning the script therefore does not create duplicates.
                    sReturn &= vbTab & vbTab & vbTab & ":if ([/ip firewall address-list find address=$UGPipAddress]="""") do={add list=$UGPaddressList address=$UGPipAddress comment=$UGPlineComment}" & vbTab & vbCrLf
                    sReturn &= vbTab & vbTab & "}" & vbCrLf
                    sReturn &= vbTab & "}" & vbCrLf
                    sReturn &= vbCrLf
                    sReturn &= vbCrLf
                    sReturn &= vbCrLf
                    ' Closes the block opened by the length check, so the pruning and the import
                    ' both run only for a download that passed that check.
                    sReturn &= "}" & vbCrLf
                    sReturn &= ":log info message=""Finished Importing List"";   " & vbCrLf

                Case Script_enum.MoveIpFirewallFilters_BadPlaces
                    ' Clears any text gathered earlier so the result holds only these move
                    ' commands.
                    sReturn = ""
                    ' Each command moves the rule with the given comment to destination 1, in
                    ' front of the rule that is second at that moment. Later moves land ahead of
                    ' earlier ones, so the four rules end up at the top in reverse of the listed
                    ' order, after the first rule.
                    sReturn &= "ip firewall filter move [find where comment=""Drop In From Bad-Places""] 1" & vbCrLf
                    sReturn &= "ip firewall filter move [find where comment=""Drop Out To Bad-Places""] 1" & vbCrLf
                    sReturn &= "ip firewall filter move [find where comment=""Drop Forward From Bad-Places""] 1" & vbCrLf
                    sReturn &= "ip firewall filter move [find where comment=""Log RDP Connections""] 1" & vbCrLf

                Case Script_enum.MoveBlockDnsRequestFromWAN
                    sReturn = ""
                    ' Moves the rule with this comment to destination 1, placing it directly after
                    ' the current first filter rule.
                    sReturn &= "ip firewall filter move [find where comment=""Block DNS Request From WAN""] 1" & vbCrLf

            End Select

        Catch ex As Exception
            Call WriteToErrorLog(msModuleName, "MakeMikrotikScript", ex.Message, Erl, "", False)
        End Try
        Return sReturn
    End Function

    ''' <summary>
    ''' Opens the given connection and reports success through IsOpened. On an exception the message
    ''' is returned in ReturnResult and the function returns False.
    ''' </summary>
    Public Function ConnectToRouter(ByRef MyConnection As ITikConnection, sHost As String, sUser As String, sPassword As String, ByRef ReturnResult As String) As Boolean
        ConnectToRouter = False
        Try
            MyConnection.Open(sHost, sUser, sPassword)
            ConnectToRouter = MyConnection.IsOpened
        Catch ex As Exception
            ReturnResult = ex.Message
            Call WriteToErrorLog(msModuleName, "ConnectToRouter", ex.Message, Erl, "", False)
        End Try
    End Function

    ''' <summary>
    ''' An already open connection is reused as is. Otherwise one attempt is made with the last
    ''' connection's saved host, user and password, and any failure text comes back in sReturn.
    ''' </summary>
    Public Function ConnectedToRouter(ByRef MyConnection As ITikConnection, Optional ByRef sReturn As String = "") As Boolean
        ConnectedToRouter = False
        Try
            If MyConnection.IsOpened Then
                ConnectedToRouter = True
            Else
                ' The host, user and password come from the saved application settings, and the
                ' stored password passes through DecryptString first. A failure message from
                ' ConnectToRouter is written straight into sReturn, because the parameter is
                ' passed on ByRef.
                If ConnectToRouter(MyConnection, GetSetting(My.Application.Info.AssemblyName, "Setting", "Host", ""), GetSetting(My.Application.Info.AssemblyName, "Setting", "User", ""), DecryptString(GetSetting(My.Application.Info.AssemblyName, "Setting", "Password", "")), sReturn) Then ConnectedToRouter = True
            End If
        Catch ex As Exception
            sReturn = ex.Message
            Call WriteToErrorLog(msModuleName, "ConnectedToRouter", ex.Message, Erl, "", False)
        End Try
    End Function


    ''' <summary>
    ''' Fields of this and the other structures are named after RouterOS parameters.
    ''' AddKeyValueToArray turns underscores into hyphens and lower-cases the name, so
    ''' dont_require_permissions becomes "dont-require-permissions" and id becomes ".id".
    ''' </summary>
    Public Structure Script_Structure
        ''' <summary>
        ''' Nothing or an empty id makes the write routines add a new entry. A non-empty id is sent
        ''' as ".id" and turns the call into a set.
        ''' </summary>
        Public id As String
        Public name As String
        Public owner As String
        Public policy As String
        Public dont_require_permissions As String
        ''' <summary>
        ''' StructureToStringArray always skips a field named run_count, so this counter is
        ''' read-only from this program's side.
        ''' </summary>
        Public run_count As Integer
        Public source As String
        Public Comment As String
    End Structure

    Public Structure IpPool_Structure
        Public id As String
        Public name As String
        Public ranges As String
        Public comment As String
    End Structure

    ''' <summary>
    ''' Used by InsertOrUpdateUserEntry, which lists its parameters explicitly instead of reflecting
    ''' over these fields.
    ''' </summary>
    Public Structure User_Structure
        Public id As String
        Public name As String
        Public group As String
        Public password As String

    End Structure

    Public Structure Schedule_Structure
        Public id As String
        Public name As String
        Public start_date As String
        Public start_time As String
        Public interval As String
        Public on_event As String
        Public run_count As String
        Public disabled As String
        Public comment As String
    End Structure

    Public Structure System_Clock_Structure
        Public time As String
        ''' <summary>
        ''' The "_æ" suffix lets the field avoid the Date keyword. AddKeyValueToArray strips it, so
        ''' the parameter is sent as "date".
        ''' </summary>
        Public Date_æ As String
        Public time_zone_autodetect As String
        Public time_zone_name As String
        Public gmt_offset As String
        Public dst_active As String
    End Structure


    Public Structure Route_Structure
        Public id As String
        Public dst_address As String
        Public pref_src As String
        Public gateway As String
        Public distance As String
        Public scope As String
        Public gateway_status As String
    End Structure

    Public Structure Ip_Service_Structure
        Public id As String
        Public name As String
        Public address As String
        Public disabled As String
        ''' <summary>
        ''' Because this field is an Integer, it is never Nothing. StructureToStringArray therefore
        ''' always sends it, as 0 when it was not set.
        ''' </summary>
        Public port As Integer
    End Structure

    Public Structure Email_Structure
        Public address As String
        Public port As String
        Public start_tls As String
        Public from As String
        Public user As String
        Public password As String
        Public last_status As String
        Public last_address As String
    End Structure

    Public Structure Ip_Address_Structure
        Public id As String
        Public address As String
        Public network As String
        Public comment As String
        ''' <summary>
        ''' The "_æ" suffix is stripped when parameter names are built, so this field is sent as
        ''' "interface".
        ''' </summary>
        Public Interface_æ As String
        Public actual_Interface As String
    End Structure

    Public Structure Interface_Structure
        Public id As String
        Public name As String
        Public type As String
        Public disabled As String
        Public comment As String
    End Structure

    ''' <summary>
    ''' Filled by callers and sent whole by InsertOrUpdateIpFirewallFilterEntry. Only the fields
    ''' left as Nothing are omitted from the command.
    ''' </summary>
    Public Structure Ip_Firewall_Filter_Sctructure
        Public id As String
        Public disabled As String
        Public comment As String
        Public chain As String
        Public action As String
        Public protocol As String
        Public src_address_list As String
        Public src_address As String
        Public dst_address As String
        Public dst_port As String
        Public log As String
        Public log_prefix As String
        Public in_interface As String
        Public connection_state As String
        Public connection_nat_state As String
        Public in_interface_list As String
        Public out_interface_list As String
        Public ipsec_policy As String
        Public dst_address_list As String
        Public address_list As String

    End Structure

    ''' <summary>
    ''' Same layout as the filter structure; InsertOrUpdateIpFirewallRawEntry sends it under the raw
    ''' menu.
    ''' </summary>
    Public Structure Ip_Firewall_Raw_Sctructure
        Public id As String
        Public disabled As String
        Public comment As String
        Public chain As String
        Public action As String
        Public protocol As String
        Public src_address_list As String
        Public src_address As String
        Public dst_address As String
        Public dst_port As String
        Public log As String
        Public log_prefix As String
        Public in_interface As String
        Public connection_state As String
        Public connection_nat_state As String
        Public in_interface_list As String
        Public out_interface_list As String
        Public ipsec_policy As String
        Public dst_address_list As String
        Public address_list As String

    End Structure

    Public Structure Ip_Firewall_Mangle_Structure
        Public id As String
        Public chain As String
        Public action As String
        Public comment As String
        Public new_packet_mark As String
        Public passthrough As String
        Public protocol As String
        Public src_port As String
        Public dst_port As String
    End Structure

    Public Structure Ip_Firewall_NAT_Structure
        Public id As String
        Public chain As String
        Public action As String
        Public comment As String
        Public from_addresses As String
        Public to_addresses As String
        Public from_ports As String
        Public to_ports As String
        Public protocol As String
        Public src_address As String
        Public dst_address As String
        Public src_address_list As String
        Public dst_address_list As String
        Public in_Interface_list As String
        Public out_Interface_list As String
        Public dst_port As String
        Public src_port As String
        Public log As String
        Public log_prefix As String
        Public out_interface As String
    End Structure

    Public Structure Ip_DhcpServer_Network_Structure
        Public id As String
        Public address As String
        Public gateway As String
        Public dns_server As String
    End Structure

    Public Structure Queue_Tree_Structure
        Public id As String
        Public name As String
        Public parent As String
        Public packet_mark As String
        Public limit_at As String
        Public queue As String
        Public priority As String
        Public max_limit As String
        Public burst_limit As String
        Public burst_threshold As String
        Public burst_time As String
        Public bucket_size As String
        Public comment As String

    End Structure

    ''' <summary>
    ''' Describes the L2TP server settings menu, which has no per-entry id. Writes for it go through
    ''' WriteToMikrotik with UseIDField set to False, so a set is always issued.
    ''' </summary>
    Public Structure Interface_L2tp_Server_Server_Structure
        Public enabled As String
        Public max_mtu As String
        Public max_mru As String
        Public mrru As String
        Public authentication As String
        Public keepalive_timeout As String
        Public max_sessions As String
        Public default_profile As String
        Public use_ipsec As String
        Public ipsec_secret As String
        Public caller_id_type As String
        Public one_session_per_host As String
        Public allow_fast_path As String

    End Structure

    Public Structure Ip_Firewall_AddressList_Sctructure
        Public id As String
        Public list As String
        Public address As String
        Public creation_time As String
        Public comment As String
        Public timeout As String

    End Structure

    Public Structure PPP_Profile_Structure
        Public id As String
        Public name As String
        Public change_tcp_mss As String
        Public local_address As String
        Public remote_address As String
        Public bridge_learning As String
        Public use_mpls As String
        Public use_compression As String
        Public use_encryption As String
        Public only_one As String
        ''' <summary>
        ''' As it stands, this field is sent under the parameter name "hange-tcp-mss" whenever it is
        ''' not Nothing.
        ''' </summary>
        Public hange_tcp_mss As String
        Public use_upnp As String
        Public address_list As String
        Public on_up As String
        Public on_down As String
    End Structure

    ''' <summary>
    ''' The numbering starts at 1. The value selects the menu path in ReturnPath, BasePath and
    ''' RemovePath and the column set in AddColumsToDataTable. A value that one of those routines
    ''' does not list gives an empty path or no columns there.
    ''' </summary>
    Public Enum Mikrotik_Module_enum
        Scripts = 1
        IpService
        Identity
        Cloud
        Routes
        IpPool
        Scheduler
        Email
        interfaces
        dhcp_client
        users
        IP_Firewall_Filter
        IP_Addresses
        IP_DhcpServer_Network
        IP_Firewall_Mangle
        Queue_Tree
        System_Clock
        PPP_Profile
        PPP_Secret
        Interface_L2tp_Server
        Interface_L2tp_Server_Server
        Interface_pptp_Server
        IP_Firewall_NAT
        Interface_
        Interface_L2tp_client
        Interface_pptp_client
        IP_Firewall_AddressList
        interface_list

        IP_Firewall_Raw
        interface_list_member
    End Enum

    Public Structure PPP_Secret_Structure
        Public id As String
        Public name As String
        Public service As String
        Public password As String
        Public profile As String
        Public local_address As String
        Public remote_address As String
        Public routes As String
    End Structure

    ''' <summary>
    ''' Used for both the L2TP and the PPTP client menus. oListToStructure fills it by the type
    ''' name.
    ''' </summary>
    Public Structure Interface_L2TP_Or_PPTP_Client
        Public id As String
        Public name As String
        Public user As String
        Public comment As String
        Public connect_to As String
        Public password As String
        Public profile As String
    End Structure

    Public Structure Interface_L2TP_Or_PPTP_Server
        Public id As String
        Public name As String
        Public user As String
        Public comment As String
    End Structure

    ''' <summary>
    ''' Describes the cloud settings menu, which has no id field, so it is written with a plain set.
    ''' </summary>
    Public Structure Cloud_Structure
        Public ddns_enabled As String
        Public ddns_update_interval As String
        Public update_time As String
        Public public_address As String
        Public dns_name As String
        Public status As String

    End Structure

    Public Structure Interface_List_Structure
        Public id As String
        Public name As String
        Public dynamic As String
        Public include As String
        Public exclude As String
        Public comment As String
    End Structure

    Public Structure Interface_List_Member_Structure
        Public id As String
        Public list As String
        ''' <summary>
        ''' The trailing "å" is removed by AddKeyValueToArray, giving the parameter "interface".
        ''' AddValueToStructure does not remove it.
        ''' </summary>
        Public Interfaceå As String
        Public dynamic As String
    End Structure


    ''' <summary>
    ''' Returns the menu path followed by "print", or by "set" when DoPrint is False, for example
    ''' "/ip/pool/print". The modules are tested one by one, and a module with no match, such as
    ''' dhcp_client, gets an empty path.
    ''' </summary>
    Private Function ReturnPath(Mikrotik_Module As Mikrotik_Module_enum, Optional DoPrint As Boolean = True) As String
        ReturnPath = ""
        Try
            ' IIf returns an Object, and the concatenation turns it back into text. Interface_ and
            ' interfaces both map to /interface/.
            If Mikrotik_Module = Mikrotik_Module_enum.Interface_ Then Return "/interface/" & IIf(DoPrint, "print", "set")
            If Mikrotik_Module = Mikrotik_Module_enum.IP_Firewall_NAT Then Return "/ip/firewall/nat/" & IIf(DoPrint, "print", "set")
            If Mikrotik_Module = Mikrotik_Module_enum.Interface_L2tp_Server Then Return "/interface/l2tp-server/" & IIf(DoPrint, "print", "set")
            If Mikrotik_Module = Mikrotik_Module_enum.Interface_pptp_client Then Return "/interface/pptp-client/" & IIf(DoPrint, "print", "set")
            If Mikrotik_Module = Mikrotik_Module_enum.Interface_pptp_Server Then Return "/interface/pptp-server/" & IIf(DoPrint, "print", "set")
            If Mikrotik_Module = Mikrotik_Module_enum.Interface_L2tp_client Then Return "/interface/l2tp-client/" & IIf(DoPrint, "print", "set")

            If Mikrotik_Module = Mikrotik_Module_enum.Interface_L2tp_Server_Server Then Return "/interface/l2tp-server/server/" & IIf(DoPrint, "print", "set")
            If Mikrotik_Module = Mikrotik_Module_enum.PPP_Secret Then Return "/ppp/secret/" & IIf(DoPrint, "print", "set")
            If Mikrotik_Module = Mikrotik_Module_enum.PPP_Profile Then Return "/ppp/profile/" & IIf(DoPrint, "print", "set")
            If Mikrotik_Module = Mikrotik_Module_enum.System_Clock Then Return "/system/clock/" & IIf(DoPrint, "print", "set")
            If Mikrotik_Module = Mikrotik_Module_enum.Queue_Tree Then Return "/queue/tree/" & IIf(DoPrint, "print", "set")
            If Mikrotik_Module = Mikrotik_Module_enum.IP_Firewall_Mangle Then Return "/ip/firewall/mangle/" & IIf(DoPrint, "print", "set")
            If Mikrotik_Module = Mikrotik_Module_enum.IP_DhcpServer_Network Then Return "/ip/dhcp-server/network/" & IIf(DoPrint, "print", "set")
            If Mikrotik_Module = Mikrotik_Module_enum.IP_Addresses Then Return "/ip/address/" & IIf(DoPrint, "print", "set")
            If Mikrotik_Module = Mikrotik_Module_enum.IP_Firewall_Filter Then Return "/ip/firewall/filter/" & IIf(DoPrint, "print", "set")
            If Mikrotik_Module = Mikrotik_Module_enum.Scripts Then Return "/system/script/" & IIf(DoPrint, "print", "set")
            If Mikrotik_Module = Mikrotik_Module_enum.IpService Then Return "/ip/service/" & IIf(DoPrint, "print", "set")
            If Mikrotik_Module = Mikrotik_Module_enum.Identity Then Return "/system/identity/" & IIf(DoPrint, "print", "set")
            If Mikrotik_Module = Mikrotik_Module_enum.Cloud Then Return "/ip/cloud/" & IIf(DoPrint, "print", "set")
            If Mikrotik_Module = Mikrotik_Module_enum.Routes Then Return "/ip/route/" & IIf(DoPrint, "print", "set")
            If Mikrotik_Module = Mikrotik_Module_enum.IpPool Then Return "/ip/pool/" & IIf(DoPrint, "print", "set")
            If Mikrotik_Module = Mikrotik_Module_enum.Scheduler Then Return "/system/scheduler/" & IIf(DoPrint, "print", "set")
            If Mikrotik_Module = Mikrotik_Module_enum.Email Then Return "/tool/e-mail/" & IIf(DoPrint, "print", "set")
            If Mikrotik_Module = Mikrotik_Module_enum.interfaces Then Return "/interface/" & IIf(DoPrint, "print", "set")
            If Mikrotik_Module = Mikrotik_Module_enum.users Then Return "/user/" & IIf(DoPrint, "print", "set")
            If Mikrotik_Module = Mikrotik_Module_enum.IP_Firewall_AddressList Then Return "/ip/firewall/address-list/" & IIf(DoPrint, "print", "set")
            If Mikrotik_Module = Mikrotik_Module_enum.interface_list Then Return "/interface/list/" & IIf(DoPrint, "print", "set")
            If Mikrotik_Module = Mikrotik_Module_enum.IP_Firewall_Raw Then Return "/ip/firewall/raw/" & IIf(DoPrint, "print", "set")
            If Mikrotik_Module = Mikrotik_Module_enum.interface_list_member Then Return "/interface/list/member/" & IIf(DoPrint, "print", "set")

        Catch ex As Exception
            Call WriteToErrorLog(msModuleName, "ReturnPath", ex.Message, Erl, "", False)
        End Try
        Return ""
    End Function

    ''' <summary>
    ''' Returns only the menu prefix with a trailing slash. WriteToMikrotik appends "add" or "set"
    ''' to it. Unlike ReturnPath, this list also covers dhcp_client.
    ''' </summary>
    Private Function BasePath(Mikrotik_Module As Mikrotik_Module_enum) As String
        BasePath = ""
        Try
            If Mikrotik_Module = Mikrotik_Module_enum.Interface_ Then Return "/interface/"
            If Mikrotik_Module = Mikrotik_Module_enum.IP_Firewall_NAT Then Return "/ip/firewall/nat/"
            If Mikrotik_Module = Mikrotik_Module_enum.Interface_pptp_client Then Return "/interface/pptp-client/"
            If Mikrotik_Module = Mikrotik_Module_enum.Interface_L2tp_client Then Return "/interface/l2tp-client/"
            If Mikrotik_Module = Mikrotik_Module_enum.Interface_pptp_Server Then Return "/interface/pptp-server/"
            If Mikrotik_Module = Mikrotik_Module_enum.Interface_L2tp_Server Then Return "/interface/l2tp-server/"
            If Mikrotik_Module = Mikrotik_Module_enum.Interface_L2tp_Server_Server Then Return "/interface/l2tp-server/server/"
            If Mikrotik_Module = Mikrotik_Module_enum.PPP_Secret Then Return "/ppp/secret/"
            If Mikrotik_Module = Mikrotik_Module_enum.PPP_Profile Then Return "/ppp/profile/"
            If Mikrotik_Module = Mikrotik_Module_enum.System_Clock Then Return "/system/clock/"
            If Mikrotik_Module = Mikrotik_Module_enum.Queue_Tree Then Return "/queue/tree/"
            If Mikrotik_Module = Mikrotik_Module_enum.IP_Firewall_Mangle Then Return "/ip/firewall/mangle/"
            If Mikrotik_Module = Mikrotik_Module_enum.IP_DhcpServer_Network Then Return "/ip/dhcp-server/network/"
            If Mikrotik_Module = Mikrotik_Module_enum.IP_Addresses Then Return "/ip/address/"
            If Mikrotik_Module = Mikrotik_Module_enum.IP_Firewall_Filter Then Return "/ip/firewall/filter/"
            If Mikrotik_Module = Mikrotik_Module_enum.Scripts Then Return "/system/script/"
            If Mikrotik_Module = Mikrotik_Module_enum.IpService Then Return "/ip/service/"
            If Mikrotik_Module = Mikrotik_Module_enum.Identity Then Return "/system/identity/"
            If Mikrotik_Module = Mikrotik_Module_enum.Cloud Then Return "/ip/cloud/"
            If Mikrotik_Module = Mikrotik_Module_enum.Routes Then Return "/ip/route/"
            If Mikrotik_Module = Mikrotik_Module_enum.IpPool Then Return "/ip/pool/"
            If Mikrotik_Module = Mikrotik_Module_enum.Scheduler Then Return "/system/scheduler/"
            If Mikrotik_Module = Mikrotik_Module_enum.Email Then Return "/tool/e-mail/"
            If Mikrotik_Module = Mikrotik_Module_enum.interfaces Then Return "/interface/"
            If Mikrotik_Module = Mikrotik_Module_enum.dhcp_client Then Return "/ip/dhcp-client/"
            If Mikrotik_Module = Mikrotik_Module_enum.users Then Return "/user/"
            If Mikrotik_Module = Mikrotik_Module_enum.IP_Firewall_AddressList Then Return "/ip/firewall/address-list/"
            If Mikrotik_Module = Mikrotik_Module_enum.interface_list Then Return "/interface/list/"
            If Mikrotik_Module = Mikrotik_Module_enum.IP_Firewall_Raw Then Return "/ip/firewall/raw/"
            If Mikrotik_Module = Mikrotik_Module_enum.interface_list_member Then Return "/interface/list/member/"

        Catch ex As Exception
            Call WriteToErrorLog(msModuleName, "BasePath", ex.Message, Erl, "", False)
        End Try
        Return ""
    End Function

    ''' <summary>
    ''' Runs the module's print command and fills the table with one row per returned sentence. The
    ''' columns always come from the fixed list in AddColumsToDataTable and never from the reply.
    ''' The function returns True only when the connection is open and at least one row came back.
    ''' When nothing comes back, the table keeps its earlier rows and columns.
    ''' </summary>
    Public Function MikrotikToDataTable(ByRef MyConnection As ITikConnection, ByRef MyDataTable As DataTable, Mikrotik_Module As Mikrotik_Module_enum) As Boolean
        MikrotikToDataTable = False
        Try

            If MyConnection.IsOpened Then
                Dim MyCommand = MyConnection.CreateCommandAndParameters(ReturnPath(Mikrotik_Module))
                Dim MyResults = MyCommand.ExecuteList
                If MyResults.Count > 0 Then
                    ' Rows are cleared before AddColumsToDataTable clears the columns, so the
                    ' table is empty when the new column set is added.
                    MyDataTable.Rows.Clear()
                    AddColumsToDataTable(MyDataTable, Mikrotik_Module)
                    For Each OneRow As ITikReSentence In MyResults
                        Dim MyNewRow As DataRow = MyDataTable.NewRow
                        For iCol As Integer = 0 To MyDataTable.Columns.Count - 1
                            ' Each cell is looked up in the sentence by its column name. The
                            ' column names must therefore be the exact RouterOS field names, such
                            ' as "from-addresses".
                            AddValueToColumn(MyDataTable, MyNewRow, iCol, OneRow)
                        Next
                        MyDataTable.Rows.Add(MyNewRow)
                    Next
                    Return True
                End If
            Else

            End If
        Catch ex As Exception
            Call WriteToErrorLog(msModuleName, "MikrotikToDataTable", ex.Message, Erl, "", False)
        End Try
    End Function

    ''' <summary>
    ''' Grows the array by one name/value pair like AddKeyValueToArray, with the same sizing rule.
    ''' The only difference is that it removes just the "_æ" marker, not "å".
    ''' </summary>
    Public Function AddValueToStructure(ByRef sArray As String(), sKey As String, sValue As String) As Boolean
        AddValueToStructure = False
        Try
            Dim iSize As Integer = sArray.Length
            If sArray.Length = 1 Then
            Else
                iSize += 1
            End If


            ReDim Preserve sArray(iSize)
            If sKey = "id" Then
                sArray(sArray.Length - 2) = ".id"
            Else
                ' For example "Date_æ" first loses "_æ", and "gmt_offset" becomes "gmt-offset".
                sArray(sArray.Length - 2) = sKey.Replace("_æ", "").Replace("_", "-").ToLower
            End If

            sArray(sArray.Length - 1) = sValue


            Return True
        Catch ex As Exception
            Call WriteToErrorLog(msModuleName, "AddKeyValueToArray", ex.Message, Erl, "", False)
        End Try
    End Function

    ''' <summary>
    ''' Builds parameters from the structure's non-empty fields, runs the module's print with them,
    ''' and copies each returned sentence into MyStructure. With several results, every later row
    ''' overwrites the fields an earlier row set. It returns True when at least one row came back.
    ''' </summary>
    Public Function MikrotikToStructure(ByRef MyConnection As ITikConnection, Mikrotik_Module As Mikrotik_Module_enum, ByRef MyStructure As Object) As Boolean
        MikrotikToStructure = False
        Dim MyVariables As String() = New String(0) {}
        Try
            ' If the conversion fails, the print runs anyway with the array still holding its
            ' single empty slot.
            If StructureToStringArray(MyStructure, MyVariables) Then
            Else


            End If


            If MyConnection.IsOpened Then
                Dim MyCommand = MyConnection.CreateCommandAndParameters(ReturnPath(Mikrotik_Module), MyVariables)
                Dim MyResults = MyCommand.ExecuteList
                If MyResults.Count > 0 Then
                    For Each OneRow As ITikReSentence In MyResults
                        oListToStructure(MyStructure, OneRow)
                    Next
                    Return True
                End If
            Else

            End If
        Catch ex As Exception
            Call WriteToErrorLog(msModuleName, "MikrotikToDataTable", ex.Message, Erl, "", False)
        End Try
    End Function


    ''' <summary>
    ''' Copies response fields into the boxed structure through late binding, chosen by the runtime
    ''' type name. Only the four type names listed are handled. Any other structure is left
    ''' unchanged, yet the function still returns True.
    ''' </summary>
    Public Function oListToStructure(ByRef MyStructure As Object, ByRef ListRow As ITikReSentence) As Boolean
        oListToStructure = False

        Try
            Select Case MyStructure.GetType().Name

                Case "PPP_Secret_Structure"
                    ' Fields are matched by their RouterOS names. For example the id field is read
                    ' from ".id" and local_address from "local-address".
                    AddValueIfGood(MyStructure.id, ".id", ListRow)
                    AddValueIfGood(MyStructure.local_address, "local-address", ListRow)
                    AddValueIfGood(MyStructure.name, "name", ListRow)
                    AddValueIfGood(MyStructure.password, "password", ListRow)
                    AddValueIfGood(MyStructure.profile, "profile", ListRow)
                    AddValueIfGood(MyStructure.remote_address, "remote-address", ListRow)
                    AddValueIfGood(MyStructure.routes, "routes", ListRow)
                    AddValueIfGood(MyStructure.service, "service", ListRow)
                Case "Interface_Structure"
                    AddValueIfGood(MyStructure.comment, "comment", ListRow)
                    AddValueIfGood(MyStructure.disabled, "disabled", ListRow)
                    AddValueIfGood(MyStructure.id, ".id", ListRow)
                    AddValueIfGood(MyStructure.name, "name", ListRow)
                    AddValueIfGood(MyStructure.type, "type", ListRow)

                Case "Interface_L2TP_Or_PPTP_Client"
                    AddValueIfGood(MyStructure.comment, "comment", ListRow)
                    AddValueIfGood(MyStructure.connect_to, "connect-to", ListRow)
                    AddValueIfGood(MyStructure.id, ".id", ListRow)
                    AddValueIfGood(MyStructure.name, "name", ListRow)
                    AddValueIfGood(MyStructure.password, "password", ListRow)
                    AddValueIfGood(MyStructure.profile, "profile", ListRow)
                    AddValueIfGood(MyStructure.user, "user", ListRow)
                Case "Interface_L2TP_Or_PPTP_Server"
                    AddValueIfGood(MyStructure.comment, "comment", ListRow)
                    AddValueIfGood(MyStructure.user, "user", ListRow)
                    AddValueIfGood(MyStructure.id, ".id", ListRow)
                    AddValueIfGood(MyStructure.name, "name", ListRow)

            End Select

            Return True
        Catch ex As Exception
            Call WriteToErrorLog(msModuleName, "oListToStructure", ex.Message, Erl, "", False)
        End Try
    End Function

    ''' <summary>
    ''' Copies a response field only when the sentence has a value for it. Otherwise the target
    ''' keeps its previous value. Any exception from the lookup is swallowed without logging, which
    ''' also leaves the target unchanged.
    ''' </summary>
    Private Sub AddValueIfGood(ByRef ObjectReceiving As Object, sFieldName As String, ByRef ListRow As ITikReSentence)
        Try

            If ListRow.GetResponseField(sFieldName) Is Nothing Then

            Else
                ObjectReceiving = ListRow.GetResponseField(sFieldName)

            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Sets the cell to an empty string first. If the lookup then throws and is swallowed, the cell
    ''' holds "" rather than DBNull.
    ''' </summary>
    Private Sub AddValueToColumn(ByRef MyDataTable As DataTable, ByRef MyRow As DataRow, iCol As Integer, ByRef ListRow As ITikReSentence)
        Try
            MyRow.Item(MyDataTable.Columns.Item(iCol).ColumnName) = ""
            MyRow.Item(MyDataTable.Columns.Item(iCol).ColumnName) = ListRow.GetResponseField(MyDataTable.Columns.Item(iCol).ColumnName)
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Makes one column per word key of the given sentence. The columns therefore follow whatever
    ''' fields that reply carried instead of a fixed list.
    ''' </summary>
    Private Function AddColumsToDataTableFromRow(ByRef MyDataTable As DataTable, OneRow As ITikReSentence) As Boolean
        AddColumsToDataTableFromRow = False
        Try
            MyDataTable.Columns.Clear()
            For Each rec As System.Collections.Generic.KeyValuePair(Of String, String) In OneRow.Words
                MyDataTable.Columns.Add(rec.Key)
            Next
        Catch ex As Exception
            Call WriteToErrorLog(msModuleName, "AddColumsToDataTable", ex.Message, Erl, "", False)
        End Try
    End Function

    ''' <summary>
    ''' Clears the columns and adds the fixed field list for the module. A module with no branch
    ''' here leaves the table with no columns, and MikrotikToDataTable then adds rows with no cells.
    ''' </summary>
    Private Function AddColumsToDataTable(ByRef MyDataTable As DataTable, Mikrotik_Module As Mikrotik_Module_enum) As Boolean
        AddColumsToDataTable = False
        Try
            MyDataTable.Columns.Clear()
            If Mikrotik_Module = Mikrotik_Module_enum.Interface_ Then
                MyDataTable.Columns.Add(".id")
                MyDataTable.Columns.Add("name")
                MyDataTable.Columns.Add("type")
                MyDataTable.Columns.Add("disabled")
                MyDataTable.Columns.Add("comment")
            ElseIf Mikrotik_Module = Mikrotik_Module_enum.IP_Firewall_NAT Then
                MyDataTable.Columns.Add(".id")
                MyDataTable.Columns.Add("chain")
                MyDataTable.Columns.Add("action")
                MyDataTable.Columns.Add("comment")
                MyDataTable.Columns.Add("from-addresses")
                MyDataTable.Columns.Add("to-addresses")
                MyDataTable.Columns.Add("from-ports")
                MyDataTable.Columns.Add("to-ports")
                MyDataTable.Columns.Add("protocol")
                MyDataTable.Columns.Add("src-address")
                MyDataTable.Columns.Add("dst-address")
                MyDataTable.Columns.Add("src-address-list")
                MyDataTable.Columns.Add("dst-address-list")
                MyDataTable.Columns.Add("in-interface-list")
                MyDataTable.Columns.Add("out-interface-list")
                MyDataTable.Columns.Add("dst-port")
                MyDataTable.Columns.Add("src-port")
                MyDataTable.Columns.Add("log")
                MyDataTable.Columns.Add("log-prefix")
            ElseIf Mikrotik_Module = Mikrotik_Module_enum.Interface_pptp_client Then
                MyDataTable.Columns.Add(".id")
                MyDataTable.Columns.Add("name")
                MyDataTable.Columns.Add("user")
                MyDataTable.Columns.Add("comment")
                MyDataTable.Columns.Add("connect-to")
                MyDataTable.Columns.Add("password")
                MyDataTable.Columns.Add("profile")
            ElseIf Mikrotik_Module = Mikrotik_Module_enum.Interface_L2tp_client Then
                MyDataTable.Columns.Add(".id")
                MyDataTable.Columns.Add("name")
                MyDataTable.Columns.Add("user")
                MyDataTable.Columns.Add("comment")
                MyDataTable.Columns.Add("connect-to")
                MyDataTable.Columns.Add("password")
                MyDataTable.Columns.Add("profile")
            ElseIf Mikrotik_Module = Mikrotik_Module_enum.Interface_L2tp_Server Then
                MyDataTable.Columns.Add(".id")
                MyDataTable.Columns.Add("name")
                MyDataTable.Columns.Add("user")
                MyDataTable.Columns.Add("client-address")
                MyDataTable.Columns.Add("comment")

            ElseIf Mikrotik_Module = Mikrotik_Module_enum.Interface_L2tp_Server_Server Then
                MyDataTable.Columns.Add("enabled")
                MyDataTable.Columns.Add("max-mtu")
                MyDataTable.Columns.Add("max-mru")
                MyDataTable.Columns.Add("mrru")
                MyDataTable.Columns.Add("authentication")
                MyDataTable.Columns.Add("keepalive-timeout")
                MyDataTable.Columns.Add("max-sessions")
                MyDataTable.Columns.Add("default-profile")
                MyDataTable.Columns.Add("use-ipsec")
                MyDataTable.Columns.Add("ipsec-secret")
                MyDataTable.Columns.Add("caller-id-type")
                MyDataTable.Columns.Add("one-session-per-host")
                MyDataTable.Columns.Add("allow-fast-path")

            ElseIf Mikrotik_Module = Mikrotik_Module_enum.PPP_Secret Then
                MyDataTable.Columns.Add(".id")
                MyDataTable.Columns.Add("name")
                MyDataTable.Columns.Add("service")
                MyDataTable.Columns.Add("password")
                MyDataTable.Columns.Add("profile")
                MyDataTable.Columns.Add("routes")
                MyDataTable.Columns.Add("last-logged-out")

            ElseIf Mikrotik_Module = Mikrotik_Module_enum.PPP_Profile Then
                MyDataTable.Columns.Add(".id")
                MyDataTable.Columns.Add("name")
                MyDataTable.Columns.Add("local-address")
                MyDataTable.Columns.Add("remote-address")
                MyDataTable.Columns.Add("bridge-learning")
                MyDataTable.Columns.Add("use-mpls")
                MyDataTable.Columns.Add("use-compression")
                MyDataTable.Columns.Add("use-encryption")
                MyDataTable.Columns.Add("only-one")
                MyDataTable.Columns.Add("change-tcp-mss")
                MyDataTable.Columns.Add("use-upnp")
                MyDataTable.Columns.Add("address-list")
                MyDataTable.Columns.Add("on-up")
                MyDataTable.Columns.Add("on-down")
            ElseIf Mikrotik_Module = Mikrotik_Module_enum.System_Clock Then
                MyDataTable.Columns.Add("time")
                ' The column holds the router field "date", which System_Clock_Structure stores in
                ' Date_æ.
                MyDataTable.Columns.Add("date")
                MyDataTable.Columns.Add("time-zone-autodetect")
                MyDataTable.Columns.Add("time-zone-name")
                MyDataTable.Columns.Add("gmt-offset")
                MyDataTable.Columns.Add("dst-active")
            ElseIf Mikrotik_Module = Mikrotik_Module_enum.Queue_Tree Then
                MyDataTable.Columns.Add(".id")
                MyDataTable.Columns.Add("name")
                MyDataTable.Columns.Add("parent")
                MyDataTable.Columns.Add("packet-mark")
                MyDataTable.Columns.Add("limit-at")
                MyDataTable.Columns.Add("queue")
                MyDataTable.Columns.Add("priority")
                MyDataTable.Columns.Add("max-limit")
                MyDataTable.Columns.Add("burst-limit")
                MyDataTable.Columns.Add("burst-threshold")
                MyDataTable.Columns.Add("burst-time")
                MyDataTable.Columns.Add("bucket-size")
                MyDataTable.Columns.Add("comment")
            ElseIf Mikrotik_Module = Mikrotik_Module_enum.IP_Firewall_Mangle Then
                MyDataTable.Columns.Add(".id")
                MyDataTable.Columns.Add("chain")
                MyDataTable.Columns.Add("action")
                MyDataTable.Columns.Add("new-packet-mark")
                MyDataTable.Columns.Add("passthrough")
                MyDataTable.Columns.Add("protocol")
                MyDataTable.Columns.Add("src-port")

                MyDataTable.Columns.Add("comment")
            ElseIf Mikrotik_Module = Mikrotik_Module_enum.IP_DhcpServer_Network Then
                MyDataTable.Columns.Add(".id")
                MyDataTable.Columns.Add("address")
                MyDataTable.Columns.Add("gateway")
                MyDataTable.Columns.Add("dns-server")

            ElseIf Mikrotik_Module = Mikrotik_Module_enum.IP_Addresses Then
                MyDataTable.Columns.Add(".id")
                MyDataTable.Columns.Add("address")
                MyDataTable.Columns.Add("network")
                ' The DataTable column is plain "interface", while Ip_Address_Structure stores it
                ' in Interface_æ.
                MyDataTable.Columns.Add("interface")
                MyDataTable.Columns.Add("actual-interface")
                MyDataTable.Columns.Add("comment")

            ElseIf Mikrotik_Module = Mikrotik_Module_enum.IP_Firewall_Filter Then
                MyDataTable.Columns.Add(".id")
                MyDataTable.Columns.Add("disabled")
                MyDataTable.Columns.Add("comment")
                MyDataTable.Columns.Add("chain")
                MyDataTable.Columns.Add("action")
                MyDataTable.Columns.Add("protocol")
                MyDataTable.Columns.Add("src-address-list")
                MyDataTable.Columns.Add("src-address")
                MyDataTable.Columns.Add("dst-address")
                MyDataTable.Columns.Add("in-interface")
                MyDataTable.Columns.Add("dst-port")
                MyDataTable.Columns.Add("log")
                MyDataTable.Columns.Add("log-prefix")
                MyDataTable.Columns.Add("connection-state")
                MyDataTable.Columns.Add("connection-nat-state")
                MyDataTable.Columns.Add("in-interface-list")
                MyDataTable.Columns.Add("out-interface-list")
                MyDataTable.Columns.Add("ipsec-policy")
                MyDataTable.Columns.Add("dst-address-list")
                MyDataTable.Columns.Add("address-list")

            ElseIf Mikrotik_Module = Mikrotik_Module_enum.users Then
                MyDataTable.Columns.Add(".id")
                MyDataTable.Columns.Add("group")
                MyDataTable.Columns.Add("name")
                MyDataTable.Columns.Add("address")
                MyDataTable.Columns.Add("last-logged-in")

            ElseIf Mikrotik_Module = Mikrotik_Module_enum.dhcp_client Then
                MyDataTable.Columns.Add(".id")
                MyDataTable.Columns.Add("disabled")
                MyDataTable.Columns.Add("name")
                MyDataTable.Columns.Add("interface")
                MyDataTable.Columns.Add("address")
                MyDataTable.Columns.Add("gateway")
                MyDataTable.Columns.Add("dhcp-server")
                MyDataTable.Columns.Add("primary-dns")
                MyDataTable.Columns.Add("primary-ntp")

            ElseIf Mikrotik_Module = Mikrotik_Module_enum.IpService Then
                MyDataTable.Columns.Add(".id")
                MyDataTable.Columns.Add("disabled")
                MyDataTable.Columns.Add("name")
                MyDataTable.Columns.Add("port")
                MyDataTable.Columns.Add("address")
                MyDataTable.Columns.Add("certificate")
                MyDataTable.Columns.Add("tls-version")

            ElseIf Mikrotik_Module = Mikrotik_Module_enum.Scripts Then
                MyDataTable.Columns.Add(".id")
                MyDataTable.Columns.Add("disabled")
                MyDataTable.Columns.Add("name")
                MyDataTable.Columns.Add("owner")
                MyDataTable.Columns.Add("policy")
                MyDataTable.Columns.Add("dont-require-permissions")
                MyDataTable.Columns.Add("run-count")
                MyDataTable.Columns.Add("source")
            ElseIf Mikrotik_Module = Mikrotik_Module_enum.Identity Then
                ' Identity has no id because the menu holds one value. It is written back through
                ' SetIdentity.
                MyDataTable.Columns.Add("name")
            ElseIf Mikrotik_Module = Mikrotik_Module_enum.Cloud Then
                MyDataTable.Columns.Add("ddns-enabled")
                MyDataTable.Columns.Add("ddns-update-interval")
                MyDataTable.Columns.Add("update-time")
                MyDataTable.Columns.Add("public-address")
                MyDataTable.Columns.Add("dns-name")
                MyDataTable.Columns.Add("status")
            ElseIf Mikrotik_Module = Mikrotik_Module_enum.Routes Then
                MyDataTable.Columns.Add(".id")
                MyDataTable.Columns.Add("dst-address")
                MyDataTable.Columns.Add("pref-src")
                MyDataTable.Columns.Add("gateway")
                MyDataTable.Columns.Add("distance")
                MyDataTable.Columns.Add("vrf-interface")
                MyDataTable.Columns.Add("gateway-status")
            ElseIf Mikrotik_Module = Mikrotik_Module_enum.IpPool Then
                MyDataTable.Columns.Add(".id")
                MyDataTable.Columns.Add("name")
                ' SaveIpPool reads the ".id" and "ranges" columns from this layout, so both column
                ' names must stay.
                MyDataTable.Columns.Add("ranges")
            ElseIf Mikrotik_Module = Mikrotik_Module_enum.Scheduler Then
                MyDataTable.Columns.Add(".id")
                MyDataTable.Columns.Add("name")
                MyDataTable.Columns.Add("start-date")
                MyDataTable.Columns.Add("start-time")
                MyDataTable.Columns.Add("interval")
                MyDataTable.Columns.Add("on-event")
                MyDataTable.Columns.Add("run-count")

            ElseIf Mikrotik_Module = Mikrotik_Module_enum.Email Then
                MyDataTable.Columns.Add("address")
                MyDataTable.Columns.Add("port")
                MyDataTable.Columns.Add("start-tls")
                MyDataTable.Columns.Add("from")
                MyDataTable.Columns.Add("user")
                MyDataTable.Columns.Add("password")
                MyDataTable.Columns.Add("last-status")
                MyDataTable.Columns.Add("last-address")

            ElseIf Mikrotik_Module = Mikrotik_Module_enum.interfaces Then
                MyDataTable.Columns.Add(".id")
                MyDataTable.Columns.Add("name")
                MyDataTable.Columns.Add("type")
                MyDataTable.Columns.Add("actual-mtu")
                MyDataTable.Columns.Add("l2mtu")
                MyDataTable.Columns.Add("max-l2mtu")
                MyDataTable.Columns.Add("vrf-interface")

            ElseIf Mikrotik_Module = Mikrotik_Module_enum.IP_Firewall_AddressList Then
                MyDataTable.Columns.Add(".id")
                MyDataTable.Columns.Add("list")
                MyDataTable.Columns.Add("address")
                MyDataTable.Columns.Add("creation-time")
                MyDataTable.Columns.Add("comment")

            ElseIf Mikrotik_Module = Mikrotik_Module_enum.interface_list Then
                MyDataTable.Columns.Add(".id")
                MyDataTable.Columns.Add("name")
                MyDataTable.Columns.Add("comment")

            ElseIf Mikrotik_Module = Mikrotik_Module_enum.interface_list_member Then
                MyDataTable.Columns.Add(".id")
                MyDataTable.Columns.Add("list")
                ' Interface_List_Member_Structure stores this column in Interfaceå.
                MyDataTable.Columns.Add("interface")

            End If
        Catch ex As Exception
            Call WriteToErrorLog(msModuleName, "AddColumsToDataTable", ex.Message, Erl, "", False)
        End Try
    End Function

    ''' <summary>
    ''' Sends one name/value pair with the module's print command and returns the id of the single
    ''' match. Single throws on zero or several matches, and the exception is logged, so the result
    ''' stays "".
    ''' </summary>
    Public Function GetID(ByRef MyConnection As ITikConnection, WhatToRead As Mikrotik_Module_enum, sNameOfField As String, sValueOfField As String) As String
        GetID = ""
        Try
            Dim MyArray(1) As String
            MyArray(0) = sNameOfField
            MyArray(1) = sValueOfField
            Dim MyCommand = MyConnection.CreateCommandAndParameters(ReturnPath(WhatToRead), MyArray)
            Dim MyResult = MyCommand.ExecuteList
            GetID = MyResult.Single.GetId
            If GetID Is Nothing Then
                GetID = ""
            End If

        Catch ex As Exception
            Call WriteToErrorLog(msModuleName, "GetID", ex.Message, Erl, "", False)
        End Try
    End Function

    ''' <summary>
    ''' Sends only address, disabled and .id. Other fields of the structure, including port, are not
    ''' changed on the router.
    ''' </summary>
    Public Function UpdateIpServiceEntry(ByRef MyConnection As ITikConnection, ByRef MyStructure As Ip_Service_Structure, Optional ByRef sReturn As String = "") As Boolean
        UpdateIpServiceEntry = False
        Try
            Dim MyCommand As ITikCommand
            MyCommand = MyConnection.CreateCommandAndParameters("/ip/service/set", "address", MyStructure.address, "disabled", MyStructure.disabled, ".id", MyStructure.id)
            MyCommand.ExecuteNonQuery()
            Return True
        Catch ex As Exception
            sReturn = ex.Message
            Call WriteToErrorLog(msModuleName, "UpdateMikrotikEntry", ex.Message, Erl, "", False)
        End Try
    End Function

    ''' <summary>
    ''' An id of Nothing gives add. Any other id, even an empty string, gives set with that .id,
    ''' unlike the reflection-based writers, which also treat "" as add.
    ''' </summary>
    Public Function InsertOrUpdateScriptEntry(ByRef MyConnection As ITikConnection, ByRef MyStructure As Script_Structure, Optional ByRef sReturn As String = "") As Boolean
        InsertOrUpdateScriptEntry = False
        Try
            Dim MyCommand As ITikCommand
            If MyStructure.id Is Nothing Then
                MyCommand = MyConnection.CreateCommandAndParameters("/system/script/add", "name", MyStructure.name, "source", MyStructure.source, "comment", MyStructure.Comment)
            Else
                MyCommand = MyConnection.CreateCommandAndParameters("/system/script/set", "name", MyStructure.name, "source", MyStructure.source, "comment", MyStructure.Comment, ".id", MyStructure.id)
            End If
            MyCommand.ExecuteNonQuery()
            Return True
        Catch ex As Exception
            sReturn = ex.Message
            Call WriteToErrorLog(msModuleName, "UpdateScriptEntry", ex.Message, Erl, "", False)
        End Try
    End Function

    ''' <summary>
    ''' Sends every scheduler field explicitly, with add when id is Nothing and set with .id
    ''' otherwise.
    ''' </summary>
    Public Function InsertOrUpdateSchedulerEntry(ByRef MyConnection As ITikConnection, ByRef MyStructure As Schedule_Structure, Optional ByRef sReturn As String = "") As Boolean
        InsertOrUpdateSchedulerEntry = False
        Try
            Dim MyCommand As ITikCommand
            If MyStructure.id Is Nothing Then
                MyCommand = MyConnection.CreateCommandAndParameters("/system/scheduler/add", "name", MyStructure.name, "start-date", MyStructure.start_date, "start-time", MyStructure.start_time, "interval", MyStructure.interval, "on-event", MyStructure.on_event, "disabled", MyStructure.disabled, "comment", MyStructure.comment)
            Else
                MyCommand = MyConnection.CreateCommandAndParameters("/system/scheduler/set", "name", MyStructure.name, "start-date", MyStructure.start_date, "start-time", MyStructure.start_time, "interval", MyStructure.interval, "on-event", MyStructure.on_event, "disabled", MyStructure.disabled, "comment", MyStructure.comment, ".id", MyStructure.id)
            End If
            MyCommand.ExecuteNonQuery()
            Return True
        Catch ex As Exception
            sReturn = ex.Message
            Call WriteToErrorLog(msModuleName, "InsertOrUpdateSchedulerEntry", ex.Message, Erl, "", False)
        End Try
    End Function

    Public Function SetIdentity(ByRef MyConnection As ITikConnection, sName As String, Optional ByRef sReturn As String = "") As Boolean
        SetIdentity = False
        Try
            Dim MyCommand As ITikCommand
            ' The identity menu holds a single value, so no id is needed; name is the only
            ' parameter sent.
            MyCommand = MyConnection.CreateCommandAndParameters("/system/identity/set", "name", sName)
            MyCommand.ExecuteNonQuery()
            Return True
        Catch ex As Exception
            sReturn = ex.Message
            Call WriteToErrorLog(msModuleName, "SetIdentity", ex.Message, Erl, "", False)
        End Try
    End Function

    ''' <summary>
    ''' Uses the module's set path from ReturnPath with DoPrint False. Enabling sends disabled=false
    ''' and disabling sends disabled=true. A module with no path there gives an empty command, whose
    ''' failure is only logged.
    ''' </summary>
    Public Function EnableDisableEntry(ByRef MyConnection As ITikConnection, MyModule As Mikrotik_Module_enum, sID As String, bDoEnable As Boolean) As Boolean
        EnableDisableEntry = False
        Try
            Dim MyCmd As ITikCommand
            MyCmd = MyConnection.CreateCommandAndParameters(ReturnPath(MyModule, False), ".id", sID, "disabled", IIf(bDoEnable, "false", "true"))
            MyCmd.ExecuteNonQuery()
            Return True
        Catch ex As Exception
            Call WriteToErrorLog(msModuleName, "EnableDisableEntry", ex.Message, Erl, "", False)
        End Try
    End Function

    ''' <summary>
    ''' Sends name, ranges and comment explicitly. The id decides between add and set, and only
    ''' Nothing counts as new.
    ''' </summary>
    Public Function InsertOrUpdateIpPoolEntry(ByRef MyConnection As ITikConnection, ByRef MyStructure As IpPool_Structure, Optional ByRef sReturn As String = "") As Boolean
        InsertOrUpdateIpPoolEntry = False
        Try
            Dim MyCommand As ITikCommand
            If MyStructure.id Is Nothing Then
                MyCommand = MyConnection.CreateCommandAndParameters("/ip/pool/add", "name", MyStructure.name, "ranges", MyStructure.ranges, "comment", MyStructure.comment)
            Else
                MyCommand = MyConnection.CreateCommandAndParameters("/ip/pool/set", "name", MyStructure.name, "ranges", MyStructure.ranges, "comment", MyStructure.comment, ".id", MyStructure.id)
            End If

            MyCommand.ExecuteNonQuery()
            Return True
        Catch ex As Exception
            sReturn = ex.Message
            Call WriteToErrorLog(msModuleName, "InsertOrUpdateIpPoolEntry", ex.Message, Erl, "", False)
        End Try
    End Function

    ''' <summary>
    ''' Add sends the name. Set leaves the name as it is and only changes group, password and a
    ''' fixed comment.
    ''' </summary>
    Public Function InsertOrUpdateUserEntry(ByRef MyConnection As ITikConnection, ByRef MyStructure As User_Structure, Optional ByRef sReturn As String = "") As Boolean
        InsertOrUpdateUserEntry = False
        Try
            Dim MyCommand As ITikCommand
            If MyStructure.id Is Nothing Then
                MyCommand = MyConnection.CreateCommandAndParameters("/user/add", "name", MyStructure.name, "group", MyStructure.group, "comment", "Double Bang", "password", MyStructure.password)
            Else
                MyCommand = MyConnection.CreateCommandAndParameters("/user/set", "group", MyStructure.group, "comment", "Double Bang", "password", MyStructure.password, ".id", MyStructure.id)
            End If
            MyCommand.ExecuteNonQuery()
            Return True
        Catch ex As Exception
            sReturn = ex.Message
            Call WriteToErrorLog(msModuleName, "InsertOrUpdateUserEntry", ex.Message, Erl, "", False)
        End Try
    End Function

    ''' <summary>
    ''' Removes one user by its .id, and any failure message is returned in sReturn.
    ''' </summary>
    Public Function RemoveUserEntry(ByRef MyConnection As ITikConnection, sID As String, Optional ByRef sReturn As String = "") As Boolean
        RemoveUserEntry = False
        Try
            Dim MyCommand As ITikCommand
            MyCommand = MyConnection.CreateCommandAndParameters("/user/remove", ".id", sID)
            MyCommand.ExecuteNonQuery()
            Return True
        Catch ex As Exception
            sReturn = ex.Message
            Call WriteToErrorLog(msModuleName, "RemoveUserEntry", ex.Message, Erl, "", False)
        End Try
    End Function

    ''' <summary>
    ''' Grows the array by one name/value pair. A one-slot array counts as empty, so New String(0)
    ''' gives indices 0 and 1 on the first call. After that, a length of 2 gives 4 and a length of 4
    ''' gives 6. The pair always lands in the last two slots.
    ''' </summary>
    Public Function AddKeyValueToArray(ByRef sArray As String(), sKey As String, sValue As String) As Boolean
        'changes field name from REAL to MIKROTIK
        AddKeyValueToArray = False
        Try
            Dim iSize As Integer = sArray.Length
            If sArray.Length = 1 Then
            Else
                iSize += 1
            End If

            ReDim Preserve sArray(iSize)
            If sKey = "id" Then
                sArray(sArray.Length - 2) = ".id"
            Else
                ' The markers "_æ" and "å" are removed before underscores become hyphens. For
                ' example "Interface_æ" becomes "interface" and "src_address_list" becomes
                ' "src-address-list".
                sArray(sArray.Length - 2) = sKey.Replace("_æ", "").Replace("å", "").Replace("_", "-").ToLower
            End If

            sArray(sArray.Length - 1) = sValue


            Return True
        Catch ex As Exception
            Call WriteToErrorLog(msModuleName, "AddKeyValueToArray", ex.Message, Erl, "", False)
        End Try
    End Function

    ''' <summary>
    ''' Reflects over the public fields and appends a name/value pair for each one that is set.
    ''' Fields that are Nothing, an empty id and run_count are left out. For example an
    ''' IpPool_Structure with id "*1" and ranges set becomes ".id", "*1", "ranges" and the range
    ''' text. Empty strings in fields other than id are still sent.
    ''' </summary>
    Public Function StructureToStringArray(ByRef MyStructure As Object, ByRef MyStringArray As String()) As Boolean
        StructureToStringArray = False
        Try
            Dim ObjType As Type = MyStructure.GetType()
            ' GetFields does not promise declaration order. This is harmless because the
            ' parameters are matched by name, not by position.
            Dim Fields() = ObjType.GetFields()
            For i = 0 To Fields.Length - 1
                If Fields(i).GetValue(MyStructure) Is Nothing Then
                ElseIf Fields(i).GetValue(MyStructure).ToString = "" And Fields(i).name = "id" Then
                ElseIf Fields(i).name = "run_count" Then
                Else
                    ' A non-string value such as the Integer port is converted to text when it is
                    ' passed into the String parameter.
                    AddKeyValueToArray(MyStringArray, Fields(i).name, Fields(i).GetValue(MyStructure))
                End If

            Next
            Return True
        Catch ex As Exception
            Call WriteToErrorLog(msModuleName, "StructureToString", ex.Message, Erl, "", False)
        End Try
    End Function

    ''' <summary>
    ''' The whole structure goes through StructureToStringArray. An id that is Nothing or empty
    ''' gives add; otherwise set, and the array already carries ".id".
    ''' </summary>
    Public Function InsertOrUpdateIpFirewallAddressListEntry(ByRef MyConnection As ITikConnection, ByRef MyStructure As Ip_Firewall_AddressList_Sctructure, Optional ByRef sReturn As String = "") As Boolean
        InsertOrUpdateIpFirewallAddressListEntry = False
        Try
            Dim MyCommand As ITikCommand
            Dim MyArray(0) As String
            If StructureToStringArray(MyStructure, MyArray) Then
            Else


            End If
            If MyStructure.id Is Nothing Then
                MyCommand = MyConnection.CreateCommandAndParameters("/ip/firewall/address-list/add", MyArray)
            Else
                If MyStructure.id = "" Then
                    MyCommand = MyConnection.CreateCommandAndParameters("/ip/firewall/address-list/add", MyArray)
                Else
                    MyCommand = MyConnection.CreateCommandAndParameters("/ip/firewall/address-list/set", MyArray)
                End If

            End If
            MyCommand.ExecuteNonQuery()
            Return True
        Catch ex As Exception
            sReturn = ex.Message
            Call WriteToErrorLog(msModuleName, "InsertOrUpdateIpFirewallAddressListEntry", ex.Message, Erl, "", False)
        End Try
    End Function

    ''' <summary>
    ''' Writes a filter rule with the same add-or-set rule as the address-list writer. Only the
    ''' fields that are set are sent.
    ''' </summary>
    Public Function InsertOrUpdateIpFirewallFilterEntry(ByRef MyConnection As ITikConnection, ByRef MyStructure As Ip_Firewall_Filter_Sctructure, Optional ByRef sReturn As String = "") As Boolean
        InsertOrUpdateIpFirewallFilterEntry = False
        Try
            Dim MyCommand As ITikCommand
            Dim MyArray(0) As String
            If StructureToStringArray(MyStructure, MyArray) Then
            Else


            End If
            If MyStructure.id Is Nothing Then
                MyCommand = MyConnection.CreateCommandAndParameters("/ip/firewall/filter/add", MyArray)
            Else
                If MyStructure.id = "" Then
                    MyCommand = MyConnection.CreateCommandAndParameters("/ip/firewall/filter/add", MyArray)
                Else
                    MyCommand = MyConnection.CreateCommandAndParameters("/ip/firewall/filter/set", MyArray)
                End If

            End If
            MyCommand.ExecuteNonQuery()
            Return True
        Catch ex As Exception
            sReturn = ex.Message
            Call WriteToErrorLog(msModuleName, "InsertOrUpdateIpFirewallFilterEntry", ex.Message, Erl, "", False)
        End Try
    End Function

    'InsertOrUpdateIpFirewallRawEntry
    Public Function InsertOrUpdateIpFirewallRawEntry(ByRef MyConnection As ITikConnection, ByRef MyStructure As Ip_Firewall_Raw_Sctructure, Optional ByRef sReturn As String = "") As Boolean
        InsertOrUpdateIpFirewallRawEntry = False
        Try
            Dim MyCommand As ITikCommand
            Dim MyArray(0) As String
            If StructureToStringArray(MyStructure, MyArray) Then
            Else


            End If
            If MyStructure.id Is Nothing Then
                MyCommand = MyConnection.CreateCommandAndParameters("/ip/firewall/raw/add", MyArray)
            Else
                If MyStructure.id = "" Then
                    MyCommand = MyConnection.CreateCommandAndParameters("/ip/firewall/raw/add", MyArray)
                Else
                    MyCommand = MyConnection.CreateCommandAndParameters("/ip/firewall/raw/set", MyArray)
                End If

            End If
            MyCommand.ExecuteNonQuery()
            Return True
        Catch ex As Exception
            sReturn = ex.Message
            Call WriteToErrorLog(msModuleName, "InsertOrUpdateIpFirewallFilterEntry", ex.Message, Erl, "", False)
        End Try
    End Function

    ''' <summary>
    ''' Lists the filter parameters explicitly instead of reflecting, so every named field is passed
    ''' whether set or not. dst_address_list and address_list are not included.
    ''' </summary>
    Public Function InsertOrUpdateIpFirewallFilterEntryOld(ByRef MyConnection As ITikConnection, ByRef MyStructure As Ip_Firewall_Filter_Sctructure, Optional ByRef sReturn As String = "") As Boolean
        InsertOrUpdateIpFirewallFilterEntryOld = False
        Try
            Dim MyCommand As ITikCommand
            If MyStructure.id Is Nothing Then
                MyCommand = MyConnection.CreateCommandAndParameters("/ip/firewall/filter/add", "action", MyStructure.action, "chain", MyStructure.chain, "comment", MyStructure.comment, "connection-nat-state", MyStructure.connection_nat_state, "connection-state", MyStructure.connection_state, "disabled", MyStructure.disabled,
             "dst-address", MyStructure.dst_address, "dst-port", MyStructure.dst_port, "in-interface", MyStructure.in_interface, "in-interface-list", MyStructure.in_interface_list, "ipsec-policy", MyStructure.ipsec_policy, "log", MyStructure.log, "log-prefix", MyStructure.log_prefix, "out-interface-list", MyStructure.out_interface_list,
             "protocol", MyStructure.protocol, "src-address", MyStructure.src_address, "src-address-list", MyStructure.src_address_list)
            Else
                MyCommand = MyConnection.CreateCommandAndParameters("/ip/firewall/filter/set", "action", MyStructure.action, "chain", MyStructure.chain, "comment", MyStructure.comment, "connection-nat-state", MyStructure.connection_nat_state,
                    "connection-state", MyStructure.connection_state, "disabled", MyStructure.disabled,
             "dst-address", MyStructure.dst_address, "dst-port", MyStructure.dst_port, "in-interface", MyStructure.in_interface, "in-interface-list", MyStructure.in_interface_list, "ipsec-policy", MyStructure.ipsec_policy, "log", MyStructure.log, "log-prefix", MyStructure.log_prefix, "out-interface-list", MyStructure.out_interface_list,
             "protocol", MyStructure.protocol, "src-address", MyStructure.src_address, "src-address-list", MyStructure.src_address_list, ".id", MyStructure.id)
            End If

            MyCommand.ExecuteNonQuery()
            Return True
        Catch ex As Exception
            sReturn = ex.Message
            Call WriteToErrorLog(msModuleName, "InsertOrUpdateIpFirewallFilterEntry", ex.Message, Erl, "", False)
        End Try
    End Function

    ''' <summary>
    ''' Maps a module to its remove command. dhcp_client and the modules not listed fall through,
    ''' and the function returns an empty path.
    ''' </summary>
    Private Function RemovePath(Mikrotik_Module As Mikrotik_Module_enum) As String
        RemovePath = ""
        Try
            If Mikrotik_Module = Mikrotik_Module_enum.IP_Addresses Then Return "/ip/address/remove"
            If Mikrotik_Module = Mikrotik_Module_enum.IP_Firewall_Filter Then Return "/ip/firewall/filter/remove"
            If Mikrotik_Module = Mikrotik_Module_enum.IP_Firewall_Raw Then Return "/ip/firewall/raw/remove"
            If Mikrotik_Module = Mikrotik_Module_enum.Scripts Then Return "/system/script/remove"
            If Mikrotik_Module = Mikrotik_Module_enum.IpService Then Return "/ip/service/remove"
            If Mikrotik_Module = Mikrotik_Module_enum.Identity Then Return "/system/identity/remove"
            If Mikrotik_Module = Mikrotik_Module_enum.Cloud Then Return "/ip/cloud/remove"
            If Mikrotik_Module = Mikrotik_Module_enum.Routes Then Return "/ip/route/remove"
            If Mikrotik_Module = Mikrotik_Module_enum.IpPool Then Return "/ip/pool/remove"
            If Mikrotik_Module = Mikrotik_Module_enum.Scheduler Then Return "/system/scheduler/remove"
            If Mikrotik_Module = Mikrotik_Module_enum.Email Then Return "/tool/e-mail/remove"
            If Mikrotik_Module = Mikrotik_Module_enum.interfaces Then Return "/interface/remove"
            If Mikrotik_Module = Mikrotik_Module_enum.users Then Return "/user/remove"
            If Mikrotik_Module = Mikrotik_Module_enum.IP_Firewall_AddressList Then Return "/ip/firewall/address-list/remove"
            If Mikrotik_Module = Mikrotik_Module_enum.dhcp_client Then

            End If

        Catch ex As Exception
            Call WriteToErrorLog(msModuleName, "WhatToReadPrint", ex.Message, Erl, "", False)
        End Try
    End Function

    ''' <summary>
    ''' Converts the whole structure and passes every set field to remove. Callers would normally
    ''' fill only id. If the conversion fails, no command runs and the function returns False.
    ''' </summary>
    Public Function RemoveMikrotikEntry(ByRef MyConnection As ITikConnection, WhatModule As Mikrotik_Module_enum, MyStructure As Object, Optional ByRef sReturn As String = "") As Boolean
        RemoveMikrotikEntry = False
        Try
            Dim MyCommand As ITikCommand
            Dim MyArray(0) As String
            If StructureToStringArray(MyStructure, MyArray) Then
                MyCommand = MyConnection.CreateCommandAndParameters(RemovePath(WhatModule), MyArray)
                MyCommand.ExecuteNonQuery()
                Return True
            End If

        Catch ex As Exception
            sReturn = ex.Message
            Call WriteToErrorLog(msModuleName, "RemoveUserEntry", ex.Message, Erl, "", False)
        End Try
    End Function

    ''' <summary>
    ''' Runs a stored script by its router id; the command returns once the run request is accepted.
    ''' </summary>
    Public Function Run_My_Script(ByRef MyConnection As ITikConnection, sScriptID As String) As Boolean
        Run_My_Script = False
        Try
            Dim MyCommand As ITikCommand
            MyCommand = MyConnection.CreateCommandAndParameters("/system/script/run", ".id", sScriptID)
            MyCommand.ExecuteNonQuery()
            Return True
        Catch ex As Exception
            Call WriteToErrorLog(msModuleName, "Run_My_Script", ex.Message, Erl, "", True)

        End Try
    End Function


    ''' <summary>
    ''' Uses the structure's set fields as parameters of the module's print and returns the id of
    ''' the match. When several entries come back, only a NAT masquerade structure is resolved, by
    ''' matching the address prefix of src_address in each reply's text. No match, or a single path
    ''' that finds nothing, gives "", and the error text is returned in sError.
    ''' </summary>
    Public Function GetIDFromSctructure(ByRef MyConnection As ITikConnection, WhatToRead As Mikrotik_Module_enum, ByRef MyStructure As Object, Optional ByRef sError As String = "") As String
        GetIDFromSctructure = ""

        Try
            Dim MyCommand As ITikCommand
            Dim MyVariables As String() = New String(0) {}
            Dim MyResults As System.Collections.Generic.IEnumerable(Of ITikReSentence)

            If StructureToStringArray(MyStructure, MyVariables) Then
                MyCommand = MyConnection.CreateCommandAndParameters(ReturnPath(WhatToRead), MyVariables)
                MyResults = MyCommand.ExecuteList
                If MyResults.Count > 1 Then
                    Select Case WhatToRead
                        Case Mikrotik_Module_enum.IP_Firewall_NAT
                            If MyStructure.action = "masquerade" Then
                                For Each OneResult As ITikReSentence In MyResults
                                    Dim sPrefix = MyStructure.src_address.ToString.Substring(0, InStrRev(MyStructure.src_address.ToString, "."))
                                    ' The prefix is searched in the whole text form of the
                                    ' sentence. The first result containing it wins.
                                    If OneResult.ToString.Contains(sPrefix) Then
                                        GetIDFromSctructure = OneResult.GetId
                                        Exit For
                                    End If
                                Next
                            End If
                    End Select
                Else
                    ' Single throws when the print found nothing, so a missing entry ends in the
                    ' catch block with sError set.
                    GetIDFromSctructure = MyResults.Single.GetId
                End If


                If GetIDFromSctructure Is Nothing Then
                    GetIDFromSctructure = ""
                End If
            Else

            End If
        Catch ex As Exception
            sError = ex.Message
            Call WriteToErrorLog(msModuleName, "GetIDFromSctructure", ex.Message, Erl, "", False)
        End Try
    End Function


    ''' <summary>
    ''' Builds parameters from the structure and issues add or set on BasePath plus the verb. With
    ''' UseIDField True, an id that is Nothing or empty gives add, and any other id gives set with
    ''' ".id" already in the array. With UseIDField False, set is always sent, for menus that hold a
    ''' single settings record.
    ''' </summary>
    Public Function WriteToMikrotik(ByRef MyConnection As ITikConnection, WhatModule As Mikrotik_Module_enum, ByRef MyStructure As Object, Optional ByRef sReturn As String = "", Optional UseIDField As Boolean = True) As Boolean
        WriteToMikrotik = False
        Try
            Dim MyCommand As ITikCommand
            Dim MyVariables As String() = New String(0) {}
            If StructureToStringArray(MyStructure, MyVariables) Then
            Else


            End If
            If UseIDField Then
                If MyStructure.id Is Nothing Then
                    MyCommand = MyConnection.CreateCommandAndParameters(BasePath(WhatModule) & "add", MyVariables)
                Else
                    If MyStructure.id = "" Then
                        MyCommand = MyConnection.CreateCommandAndParameters(BasePath(WhatModule) & "add", MyVariables)
                    Else
                        MyCommand = MyConnection.CreateCommandAndParameters(BasePath(WhatModule) & "set", MyVariables)
                    End If

                End If
            Else
                ' The id field is not read here, so structures without an id field can be written.
                MyCommand = MyConnection.CreateCommandAndParameters(BasePath(WhatModule) & "set", MyVariables)
            End If

            MyCommand.ExecuteNonQuery()
            Return True

        Catch ex As Exception
            sReturn = ex.Message
            Call WriteToErrorLog(msModuleName, "WriteToMikrotik", ex.Message, Erl, "", False)
        End Try
    End Function

    Public Function ReFormatIpAddress(sIP As String, FormatAs As ReFormat_e) As String
        ReFormatIpAddress = ""
        Try
            Dim iEndIpAddress As Integer = InStrRev(sIP, ".")

            If FormatAs = ReFormat_e.Ip24 Then
                ReFormatIpAddress = sIP.Substring(0, iEndIpAddress) & "1/24"
            ElseIf FormatAs = ReFormat_e.Sub_e Then
                ReFormatIpAddress = sIP.Substring(0, iEndIpAddress)
            ElseIf FormatAs = ReFormat_e.Zero Then
                ReFormatIpAddress = sIP.Substring(0, iEndIpAddress) & "0"
            ElseIf FormatAs = ReFormat_e.Zero24 Then
                ReFormatIpAddress = sIP.Substring(0, iEndIpAddress) & "0/24"
            End If
        Catch ex As Exception
            Call WriteToErrorLog(msModuleName, "ReformatIpAddress", ex.Message, Erl, "", False)
        End Try
    End Function

    ''' <summary>
    ''' Writes the DHCP start and stop hosts into the pool whose ranges hold the internal IP's
    ''' prefix: 192.168.88.1 with 100 and 200 gives 192.168.88.100-192.168.88.200.
    ''' </summary>
    Public Function SaveIpPool(ByRef MyConnection As ITikConnection, sInternalIP As String, sStart As String, sStop As String, Optional ByRef sReturn As String = "") As Boolean
        SaveIpPool = False
        Try
            Dim sPrefix As String = ReFormatIpAddress(sInternalIP, ReFormat_e.Sub_e)
            Dim oDataTable As New DataTable
            ' Any failure to read the pools leaves the table empty. The loop then finds nothing
            ' and the function returns False.
            MikrotikToDataTable(MyConnection, oDataTable, Mikrotik_Module_enum.IpPool)
            For Each oRow As DataRow In oDataTable.Rows
                ' The first pool whose ranges contain the prefix is rewritten and the function
                ' returns at once. Any later matching pools are not changed.
                If oRow("ranges").ToString.Contains(sPrefix) Then
                    Dim oPool As New IpPool_Structure
                    oPool.id = oRow(".id").ToString
                    ' Only id and ranges are set, so WriteToMikrotik sends just ".id" and "ranges"
                    ' and the pool's name and comment stay as they are.
                    oPool.ranges = sPrefix & sStart & "-" & sPrefix & sStop
                    Return WriteToMikrotik(MyConnection, Mikrotik_Module_enum.IpPool, oPool, sReturn)
                End If
            Next
        Catch ex As Exception
            sReturn = ex.Message
            Call WriteToErrorLog(msModuleName, "SaveIpPool", ex.Message, Erl, "", False)
        End Try
    End Function

End Module
