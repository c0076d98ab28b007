' Part of the tik4net stand-in: reading whole menus into typed objects. A property's field is
' its name with a hyphen before each inner capital, lowercased (FreeHddSpace is free-hdd-space).
Imports System.Collections.Generic
Imports System.Runtime.CompilerServices
Imports System.Text.RegularExpressions

Namespace tik4net.Objects

    <AttributeUsage(AttributeTargets.Class)>
    Public Class TikEntityAttribute
        Inherits Attribute
        Public ReadOnly Property EntityPath As String
        Public Sub New(sEntityPath As String)
            EntityPath = sEntityPath
        End Sub
    End Class

    Public Module ConnectionExtensions
        <Extension()>
        Public Function LoadAll(Of TEntity As New)(oConnection As ITikConnection) As IEnumerable(Of TEntity)
            Dim oAttribute = CType(Attribute.GetCustomAttribute(GetType(TEntity), GetType(TikEntityAttribute)), TikEntityAttribute)
            Dim oEntities As New List(Of TEntity)
            For Each oRow As ITikReSentence In oConnection.CreateCommandAndParameters(oAttribute.EntityPath & "/print").ExecuteList()
                Dim oEntity As New TEntity
                For Each oProperty In GetType(TEntity).GetProperties()
                    ' Each field name is derived from the property name here, whereas tik4net maps
                    ' each property through its TikProperty attribute.
                    Dim sField As String = Regex.Replace(oProperty.Name, "(?<=.)([A-Z])", "-$1").ToLower
                    If oRow.Words.ContainsKey(sField) Then
                        oProperty.SetValue(oEntity, Convert.ChangeType(oRow.Words(sField), oProperty.PropertyType, Globalization.CultureInfo.InvariantCulture))
                    End If
                Next
                oEntities.Add(oEntity)
            Next
            Return oEntities
        End Function
    End Module

End Namespace

Namespace tik4net.Objects.System

    <TikEntity("/system/resource")>
    Public Class SystemResource
        Public Property Uptime As String
        Public Property FreeMemory As Long
        Public Property TotalMemory As Long
        Public Property Cpu As String
        Public Property CpuCount As Integer
        Public Property CpuFrequency As Integer
        Public Property CpuLoad As Integer
        Public Property FreeHddSpace As Long
        Public Property TotalHddSpace As Long
        Public Property BoardName As String
        Public Property Version As String
        Public Property ArchitectureName As String
    End Class

End Namespace
