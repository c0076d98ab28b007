' Declares part of a designer-generated Windows Forms class: fields for its controls (text boxes,
' buttons, check boxes, a menu strip, a toolstrip combo box, a status strip with a progress bar
' and a tooltip), plus one untyped field that Option Strict Off lets the rest of the class use
' without casts.
Option Strict Off
Option Explicit On 

Imports Microsoft.VisualBasic

Imports tik4net
Imports tik4net.objects
Imports tik4net.API

Imports System.Net

Imports System.Threading

Imports ZendeRel.frmInputBox

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frmSetupRouter
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declared WithEvents so that methods in the class can attach to these controls' events
    ''' through Handles clauses.
    ''' </summary>
    Friend WithEvents txtIpInfo_City As TextBox
    Friend WithEvents cmdIpInfo_MapIt As Button
    Friend WithEvents ToolStripLabel1 As ToolStripLabel
    Friend WithEvents cboServerList As ToolStripComboBox
    Friend WithEvents chkWanExists As CheckBox
    Friend WithEvents MenuStrip1 As MenuStrip
    Friend WithEvents cmdUpdate As ToolStripMenuItem
    Friend WithEvents cmdMainForm As ToolStripMenuItem
    Friend WithEvents StatusStrip5 As StatusStrip
    Friend WithEvents ToolStripStatusLabel8 As ToolStripStatusLabel
    Friend WithEvents lblDownloadStatus As ToolStripStatusLabel
    Friend WithEvents ProgressBarDownload As ToolStripProgressBar
    Friend WithEvents cmdCheckWAN As Button
    Friend WithEvents cmdSetWAN As Button
    Friend WithEvents chkWanHasMembers As CheckBox
    Friend WithEvents Label55 As Label
    Friend WithEvents cmdWanCheckMembers As Button
    Friend WithEvents cmdWanSetMembers As Button
    Friend WithEvents ToolTip1 As ToolTip


    ''' <summary>
    ''' Typed as Object, so any member call on it is bound only at run time and fails then if the
    ''' member does not exist.
    ''' </summary>
    Private moResourcesList As Object



End Class
