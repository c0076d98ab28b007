''' <summary>
''' Wraps the Windows kernel32 profile-string functions to read and write section/key values in INI
''' files. Three read/write pairs differ only in their target: the settings file, the def.sec file,
''' or a path the caller gives. Each read lets the API fill a preallocated 1024-character buffer,
''' then trims it to the character count the API returns. Writes discard the API's return value, so
''' callers cannot tell whether a write succeeded.
''' </summary>
Module modINI

    '******************************
    '***   INI Functions        ***
    '******************************

    Public gsAppPath As String = My.Application.Info.DirectoryPath
    ''' <summary>
    ''' Spaces are stripped from the assembly name, so "My App" gives "MyApp_Settings.ini".
    ''' </summary>
    Public gsIniFilePath As String = gsAppPath & "\" & My.Application.Info.AssemblyName.Replace(" ", "") & "_Settings.ini"
    Public gsSecurityFile As String = gsAppPath & "\def.sec"


    Private Declare Unicode Function WritePrivateProfileString Lib "kernel32" (ByVal lpApplicationName As String, ByVal lpKeyName As String, ByVal lpString As String, ByVal lpFileName As String) As Integer

    ''' <summary>
    ''' The API writes into lpReturnedString in place, so callers must pass a buffer already sized
    ''' to nSize.
    ''' </summary>
    Private Declare Unicode Function GetPrivateProfileString Lib "kernel32" (ByVal lpApplicationName As String, ByVal lpKeyName As String, ByVal lpDefault As String, ByVal lpReturnedString As String, ByVal nSize As Integer, ByVal lpFileName As String) As Integer

    Public Sub WriteIni(ByVal Section As String, ByVal ParamName As String, ByVal ParamVal As String)
        WritePrivateProfileString(Section, ParamName, ParamVal, gsIniFilePath)
    End Sub

    Public Function ReadIni(ByVal Section As String, ByVal ParamName As String, ByVal ParamDefault As String) As String
        Dim temp As String
        Dim value As Long

        ' The buffer is 1024 spaces the API overwrites; values longer than this are cut to fit.
        temp = Space(1024)
        ' The API returns the number of characters copied, excluding the terminator; when the key
        ' is absent, ParamDefault is copied instead.
        value = GetPrivateProfileString(Section, ParamName, ParamDefault, temp, Len(temp), gsIniFilePath)

        ' Left keeps only the copied characters, dropping the terminator and leftover padding.
        ReadIni = Left(temp, value)
    End Function

    Public Sub WriteToMyINI(ByVal Section As String, ByVal ParamName As String, ByVal ParamVal As String)
        ' Same as WriteIni but targets the def.sec file.
        WritePrivateProfileString(Section, ParamName, ParamVal, gsSecurityFile)
    End Sub

    Public Function ReadFromMyINI(ByVal Section As String, ByVal ParamName As String, ByVal ParamDefault As String) As String
        Dim temp As String
        Dim value As Long

        temp = Space(1024)
        value = GetPrivateProfileString(Section, ParamName, ParamDefault, temp, Len(temp), gsSecurityFile)

        ReadFromMyINI = Left(temp, value)
    End Function

    Public Sub WriteIniWithPath(ByVal Section As String, ByVal ParamName As String, ByVal ParamVal As String, ByVal sPath As String)
        ' The path is passed unchanged to the API, so it should be a full file path.
        WritePrivateProfileString(Section, ParamName, ParamVal, sPath)
    End Sub

    Public Function ReadIniWithPath(ByVal Section As String, ByVal ParamName As String, ByVal ParamDefault As String, ByVal sPath As String) As String
        Dim temp As String
        Dim value As Long

        temp = Space(1024)
        value = GetPrivateProfileString(Section, ParamName, ParamDefault, temp, Len(temp), sPath)

        ReadIniWithPath = Left(temp, value)
    End Function

End Module
