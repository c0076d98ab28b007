Imports System.ComponentModel
Imports System.Net

''' <summary>
''' Downloads sUrl to sDestination, showing the progress in the bar (0 to 100) and the label.
''' With bWaitUntilDone the constructor returns only when the download has ended; with
''' bRunWhenDone the downloaded file is started through RunThisElevated, which ends this program
''' when bCloseMainForm is set.
''' </summary>
Public Class Downloader_class
    Private msModuleName As String = "Downloader_class"

    Private WithEvents moWebClient As WebClient
    Private moProgressBar As ToolStripProgressBar
    Private moStatusLabel As ToolStripStatusLabel
    Private msDestination As String
    Private mbRunWhenDone As Boolean
    Private mbCloseMainForm As Boolean
    Private mbDone As Boolean = False

    Public Sub New(sUrl As String, sDestination As String, oProgressBar As ToolStripProgressBar, oStatusLabel As ToolStripStatusLabel, bWaitUntilDone As Boolean, bRunWhenDone As Boolean, bCloseMainForm As Boolean)
        Try
            moProgressBar = oProgressBar
            moStatusLabel = oStatusLabel
            msDestination = sDestination
            mbRunWhenDone = bRunWhenDone
            mbCloseMainForm = bCloseMainForm

            moProgressBar.Minimum = 0
            moProgressBar.Maximum = 100
            moProgressBar.Value = 0
            moStatusLabel.Text = "Downloading..."

            moWebClient = New WebClient
            moWebClient.DownloadFileAsync(New Uri(sUrl), sDestination)

            ' The progress and completion events come through the message queue, so it is pumped
            ' while waiting.
            If bWaitUntilDone Then
                Do Until mbDone
                    My.Application.DoEvents()
                    Threading.Thread.Sleep(10)
                Loop
            End If
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "New", ex.Message, Erl, "", False)
        End Try
    End Sub

    Private Sub moWebClient_DownloadProgressChanged(sender As Object, e As DownloadProgressChangedEventArgs) Handles moWebClient.DownloadProgressChanged
        Try
            moProgressBar.Value = e.ProgressPercentage
            moStatusLabel.Text = "Downloading... " & e.ProgressPercentage & "%"
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "moWebClient_DownloadProgressChanged", ex.Message, Erl, "", False)
        End Try
    End Sub

    Private Sub moWebClient_DownloadFileCompleted(sender As Object, e As AsyncCompletedEventArgs) Handles moWebClient.DownloadFileCompleted
        Try
            If e.Error Is Nothing Then
                moProgressBar.Value = moProgressBar.Maximum
                moStatusLabel.Text = "Download complete"
                If mbRunWhenDone Then RunThisElevated(msDestination, "", mbCloseMainForm)
            Else
                moStatusLabel.Text = "Download failed"
                WriteToErrorLog(msModuleName, "moWebClient_DownloadFileCompleted", e.Error.Message, Erl, "", False)
            End If
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "moWebClient_DownloadFileCompleted", ex.Message, Erl, "", False)
        Finally
            mbDone = True
        End Try
    End Sub

End Class
