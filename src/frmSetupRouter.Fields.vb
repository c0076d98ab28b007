' Declares the fields and lifecycle code of a router setup form: three tik4net connections created
' with the API v2 type when the form is built, boolean flags that start False, and a text field
' that starts empty. The constructor only builds the designer controls, and Dispose releases the
' designer's component container before the base form's cleanup.
Imports tik4net

Partial Public Class frmSetupRouter
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    Private msModuleName As String = "frmSetupRouter"
    Private mbReadTime As Boolean = False
    Private mbNewAdminPasswordApplied As Boolean = False
    ''' <summary>
    ''' moZaldatia, moWeldevan and moFenreNix are each a separate connection object, created by
    ''' field initializers that run before InitializeComponent in New.
    ''' </summary>
    Private moZaldatia As ITikConnection = ConnectionFactory.CreateConnection(TikConnectionType.Api_v2)
    Private moWeldevan As ITikConnection = ConnectionFactory.CreateConnection(TikConnectionType.Api_v2)
    Private moFenreNix As ITikConnection = ConnectionFactory.CreateConnection(TikConnectionType.Api_v2)
    Private mbWanExists As Boolean = False


    Private bFirewallFilterAcceptEstablish As Boolean = False
    Private bFirewallFilterDropInputInvalid As Boolean = False
    Private bFirewallFilterAcceptICMP As Boolean = False
    Private bFirewallFilterAcceptLocalLoopback As Boolean = False
    Private bFirewallFilterDropNotFromLAN As Boolean = False
    Private bFirewallFilterAcceptInIpSec As Boolean = False
    Private bFirewallFilterAcceptOutIpSec As Boolean = False
    Private bFirewallFilterFastTrack As Boolean = False
    Private bFirewallFilterAcceptEstablished As Boolean = False
    Private bFirewallFilterDropForwardInvalid As Boolean = False
    Private bFirewallFilterDropWanNotDstNat As Boolean = False
    Private sFirewallFilterMissing As String = ""

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes MyBase.Dispose run even if disposing the components throws.
        Try
            ' Components are disposed only on an explicit Dispose call, not during finalization.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
