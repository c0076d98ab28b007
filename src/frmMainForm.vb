Imports System.Security.Cryptography
Imports tik4net
Imports tik4net.Objects

Imports ZendeRel.Helpers.Db
Imports ZendeRel.Helpers.Log

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmMainForm
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ToolStrip4 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton4 As System.Windows.Forms.ToolStripButton
    Friend WithEvents StatusStrip5 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel15 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel16 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel17 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel18 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel19 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents Email_User_tab As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents cmdEmail_Read As System.Windows.Forms.Button
    Friend WithEvents cmdEmail_Save As System.Windows.Forms.Button
    Friend WithEvents txtSmtpServer As System.Windows.Forms.TextBox
    Friend WithEvents txtSmtpPassword As System.Windows.Forms.TextBox
    Friend WithEvents Label_Smtp_Server As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents txtSmtpUser As System.Windows.Forms.TextBox
    Friend WithEvents txtSmtpPort As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents lblSmtpLastAddress As System.Windows.Forms.Label
    Friend WithEvents lblSmtpLastStatus As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents cmdSmtpTest As System.Windows.Forms.Button
    Friend WithEvents txtInternet_Interface As System.Windows.Forms.TextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents cmdZaldatiaUser_Read As System.Windows.Forms.Button
    Friend WithEvents cmdZaldatiaUser_Fix As System.Windows.Forms.Button
    Friend WithEvents txtZaldatiaUser_Password As System.Windows.Forms.TextBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label_ZaldatiaUser_Name As System.Windows.Forms.Label
    Friend WithEvents txtZaldatiaUser_Group As System.Windows.Forms.TextBox
    Friend WithEvents txtZaldatiaUser_Name As System.Windows.Forms.TextBox
    Friend WithEvents Label_ZaldatiaUser_Group As System.Windows.Forms.Label
    Friend WithEvents lblZaldatiaUser_LastLogin As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents lblZaldatiaUser_ID As System.Windows.Forms.Label
    ''' <summary>
    ''' Also a UI-thread timer. Its Tick never overlaps a Tick from the other timers, because all of
    ''' them run one at a time on the same thread.
    ''' </summary>
    Friend WithEvents TimerIsOnline As System.Windows.Forms.Timer
    Friend WithEvents GroupBoxInfo As System.Windows.Forms.GroupBox
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage

    ''' <summary>
    ''' Starts as Nothing rather than an empty string until it is assigned. Concatenation with &amp;
    ''' treats it as empty, but calling a member on it before assignment throws a
    ''' NullReferenceException.
    ''' </summary>
    Private msModuleName As String

    ''' <summary>
    ''' moConnection is declared WithEvents, so any Handles clause on its events follows the field.
    ''' Assigning a new connection moves those handlers to it, and assigning Nothing detaches them.
    ''' The assignment by itself does not close or dispose the connection it replaces.
    ''' </summary>
    Private WithEvents moConnection As ITikConnection
    ''' <summary>
    ''' A Boolean field starts as False when the form is constructed.
    ''' </summary>
    Private mbUsedRightButton As Boolean

End Class
