' Defines the shared shape of directory tasks and their results. TaskADCommonClass holds the
' enumerations, the credential and the parent path that the TaskAD task classes inherit.
' ADTaskResult collects result entries, either ADResultEntry records or plain strings, in one list
' that XML serialization can write and read back.
Imports System
Imports System.Collections
Imports System.Xml.Serialization

Public Class ADResultEntry
    Public Property name As String

    Public Property Path As String

    Public Property ClassName As String
End Class

Public Class ADTaskResult
    Public Property Succeed As Boolean
    Public Property ErrorMessage As String
    Public Property HasResult As Boolean = False

    ''' <summary>
    ''' The two XmlElement attributes let XmlSerializer write and read both ADResultEntry and String
    ''' items in this untyped list; an item of any other type placed in the list makes serialization
    ''' fail.
    ''' </summary>
    <XmlElement(GetType(ADResultEntry)), XmlElement(GetType(String))>
    Public ResultData As ArrayList = New ArrayList

    <XmlInclude(GetType(ADResultEntry))>
    Public Sub addResultEntry(resultEntry As ADResultEntry)
        ' Appending changes neither HasResult nor Succeed; callers set those separately.
        ResultData.Add(resultEntry)
    End Sub

    <XmlInclude(GetType(String))>
    Public Sub addResultEntry(resultString As String)
        ResultData.Add(resultString)
    End Sub
End Class

<Serializable()> _
Public Class TaskADCommonClass

#Region "Enumerators"
    Public Enum FilterTypeEnum
        SimpleFilter
        CustomFilter
        ADOQuery
    End Enum

    Enum GroupScopeEnum
        DomainLocalGroup
        GlobalGroup
    End Enum

    Enum GroupTypeEnum
        Security
        Distribution
    End Enum

    Enum ModifyGroupTypeEnum
        AddUsers
        RemoveUsers
        Rename
        Delete
    End Enum

    Enum ModifyUserTypeEnum
        Enable
        Disable
        Rename
        Delete
        ResetPassword
    End Enum

    Enum ObjectTypeEnum
        Computer
        OrganizationUnit
    End Enum

    Enum ObjectTypeGetEnum
        User
        Computer
        Group
        OrganizationUnit
        Printer
    End Enum

    ''' <summary>
    ''' Each member is a distinct single bit, so values combine with Or. For example, NormalAccount
    ''' &amp;H200 Or DisableAccount &amp;H2 gives &amp;H202, which is 514.
    ''' </summary>
    Public Enum UserControlFlags

        Script = &H1
        DisableAccount = &H2
        HomedirRequired = &H8
        Lockout = &H10
        PasswordNotRequired = &H20
        PasswordCantChange = &H40
        EncryptedTextPasswordAllowed = &H80
        TempDuplicateAccount = &H100
        NormalAccount = &H200
        InterdomainTrustAccount = &H800
        WorkstationTrustAccount = &H1000
        ServerTrustAccount = &H2000
        DontExpirePassword = &H10000
        MNSLoginAccount = &H20000
        SmartcardRequired = &H40000
        TrustedForDelegation = &H80000
        NotDelegated = &H100000
        UseDesKeyOnly = &H200000
        DontRequirePreAuth = &H400000
        PasswordExpired = &H800000
    End Enum
#End Region

    ''' <summary>
    ''' Starts as String.Empty, while ParentPath starts as Nothing.
    ''' </summary>
    Private strCredential As String = String.Empty
    Public Property Credential() As String
        Get
            Return strCredential
        End Get
        Set(ByVal value As String)
            strCredential = value
        End Set
    End Property

    Private parentPathValue As String
    Public Property ParentPath() As String
        Get
            Return parentPathValue
        End Get
        Set(ByVal value As String)
            parentPathValue = value
        End Set
    End Property

End Class
