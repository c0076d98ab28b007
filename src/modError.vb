''' <summary>
''' Builds a text entry for an error (timestamp, module, routine, line number, message) and prints
''' it to the debug output. It can also show the entry in a message box. It then appends the entry
''' to a log file, creating the file if it does not exist. The function returns True once the write
''' completes; any exception along the way gives False instead of propagating.
''' </summary>
Module modError

    ''' <summary>
    ''' The default log sits in the application directory and is named after the assembly with
    ''' "_ErrorLog.txt" appended.
    ''' </summary>
    Public gsErrorLogFile As String = My.Application.Info.DirectoryPath & "\" & My.Application.Info.AssemblyName & "_ErrorLog.txt"

    Public Function WriteToErrorLog(ByVal sModuleName As String, ByVal sRoutine As String, _
                                    ByVal sText As String, Optional ByVal ERL As Long = 0, _
                                    Optional ByVal ErrorLogFile As String = "", Optional ByVal DisplayInMessageBox As Boolean = False) As Boolean

        WriteToErrorLog = False
        Try

            ' An empty path argument falls back to the module-wide default log file.
            If ErrorLogFile = "" Then ErrorLogFile = gsErrorLogFile

            Dim sErr As String = ""

            sErr = sErr & "Date/Time: " & Format(Now, "yyyy-MM-dd HH:mm:ss") & vbNewLine        'Current Date & time.
            sErr = sErr & "Module Name: " & sModuleName & vbNewLine
            sErr = sErr & "Routine: " & sRoutine & vbNewLine
            ' ERL stays 0 when the caller passes no line number.
            sErr = sErr & "Line Number: " & ERL & vbNewLine
            sErr = sErr & "Message: " & sText & vbNewLine
            sErr = sErr & "----------------------------------------------" & vbNewLine & vbNewLine

            Debug.Print(sErr)

            If DisplayInMessageBox = True Then
                MsgBox(sErr)
            End If

            Dim FileWriter As System.IO.StreamWriter
            Dim oFile As New System.IO.FileInfo(ErrorLogFile)

            ' An existing log is appended to, so earlier entries are kept.
            If oFile.Exists Then

                FileWriter = System.IO.File.AppendText(ErrorLogFile)

            Else

                FileWriter = System.IO.File.CreateText(ErrorLogFile)

            End If

            ' The entry already ends in two line breaks; this adds a third between entries.
            FileWriter.Write(sErr & vbNewLine)
            FileWriter.Flush()
            FileWriter.Close()
            FileWriter = Nothing


            WriteToErrorLog = True

        Catch ex As Exception
            WriteToErrorLog = False
        End Try

    End Function


End Module
