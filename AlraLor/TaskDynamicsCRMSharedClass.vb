' Serves as the base class that the Dynamics CRM task classes in this document inherit, giving
' each one a connection id and a target CRM version. The Description attributes come from
' System.ComponentModel, imported here. They attach display text to each enum member for any code
' that reads them by reflection.
Imports System.ComponentModel

Public Class TaskDynamicsCRMSharedClass

    Public Enum DynamicsCRMAuditActionT
        <Description("Enable")> Enable
        <Description("Disable")> Disable
    End Enum

    Public Enum DynamicsCRMVersionT
        <Description("Dynamics CRM 2011")> CRM2011
        <Description("Dynamics CRM 2013")> CRM2013
        <Description("Dynamics CRM 2015")> CRM2015
        <Description("Office 365")> CRMOnline
    End Enum

#Region "Variables"
    Private strConnectionId As String
    ''' <summary>
    ''' The version defaults to CRMOnline, whose description text is "Office 365".
    ''' </summary>
    Private typCRMVersion As DynamicsCRMVersionT = DynamicsCRMVersionT.CRMOnline
#End Region


#Region "Public Properties"
    Public Property ConnectionId As String
        Get
            Return strConnectionId
        End Get
        Set(value As String)
            strConnectionId = value
        End Set
    End Property

    Public Property CRMVersion As DynamicsCRMVersionT
        Get
            Return typCRMVersion
        End Get
        Set(value As DynamicsCRMVersionT)
            typCRMVersion = value
        End Set
    End Property
#End Region

End Class
