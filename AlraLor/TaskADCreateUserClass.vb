' Carries the settings of a directory user creation task on top of the inherited credential and
' parent path: name parts, logon names, email, the password as bytes, and four account flags.
' Values are stored exactly as assigned, with no validation, and all the flags start as False.
' Clone is a memberwise copy, so the strings and flags are independent in the copy, while the
' password byte array is shared.
Imports System
<Serializable()> _
Public Class TaskADCreateUserClass
    Inherits TaskADCommonClass
    Implements ICloneable

#Region "Properties"
    Private firstNameValue As String
    Public Property FirstName() As String
        Get
            Return firstNameValue
        End Get
        Set(ByVal value As String)
            firstNameValue = value
        End Set
    End Property

    Private strMiddleName As String
    Public Property MiddleName() As String
        Get
            Return strMiddleName
        End Get
        Set(ByVal value As String)
            strMiddleName = value
        End Set
    End Property

    Private initialsValue As String
    Public Property Initials() As String
        Get
            Return initialsValue
        End Get
        Set(ByVal value As String)
            initialsValue = value
        End Set
    End Property

    Private lastNameValue As String
    Public Property LastName() As String
        Get
            Return lastNameValue
        End Get
        Set(ByVal value As String)
            lastNameValue = value
        End Set
    End Property

    ''' <summary>
    ''' Kept separately from FirstName, MiddleName and LastName and never built from them, so
    ''' callers must set it themselves.
    ''' </summary>
    Private fullNameValue As String
    Public Property FullName() As String
        Get
            Return fullNameValue
        End Get
        Set(ByVal value As String)
            fullNameValue = value
        End Set
    End Property

    ''' <summary>
    ''' UserLogonName and UserLogonNamePre2k are separate fields; setting one leaves the other
    ''' unchanged.
    ''' </summary>
    Private userLogonNameValue As String
    Public Property UserLogonName() As String
        Get
            Return userLogonNameValue
        End Get
        Set(ByVal value As String)
            userLogonNameValue = value
        End Set
    End Property

    Private userLogonNamePre2kValue As String
    Public Property UserLogonNamePre2k() As String
        Get
            Return userLogonNamePre2kValue
        End Get
        Set(ByVal value As String)
            userLogonNamePre2kValue = value
        End Set
    End Property

    ''' <summary>
    ''' Starts as Nothing. A clone refers to the same array, so overwriting its bytes in place, for
    ''' example clearing them after use, also clears the original's password.
    ''' </summary>
    Private passwordValue() As Byte
    Public Property Password() As Byte()
        Get
            Return passwordValue
        End Get
        Set(ByVal value As Byte())
            passwordValue = value
        End Set
    End Property

    Private emailValue As String
    Public Property Email() As String
        Get
            Return emailValue
        End Get
        Set(ByVal value As String)
            emailValue = value
        End Set
    End Property

    ''' <summary>
    ''' Each of the four account flags is an independent Boolean that defaults to False; the class
    ''' accepts any combination, including UserMustChangePassword and UserCantChangePassword both
    ''' True.
    ''' </summary>
    Private userMustChangePasswordValue As Boolean
    Public Property UserMustChangePassword() As Boolean
        Get
            Return userMustChangePasswordValue
        End Get
        Set(ByVal value As Boolean)
            userMustChangePasswordValue = value
        End Set
    End Property

    Private userCantChangePasswordValue As Boolean
    Public Property UserCantChangePassword() As Boolean
        Get
            Return userCantChangePasswordValue
        End Get
        Set(ByVal value As Boolean)
            userCantChangePasswordValue = value
        End Set
    End Property

    Private passwordNeverExipiresValue As Boolean
    Public Property PasswordNeverExipires() As Boolean
        Get
            Return passwordNeverExipiresValue
        End Get
        Set(ByVal value As Boolean)
            passwordNeverExipiresValue = value
        End Set
    End Property

    Private accountDisabledValue As Boolean
    Public Property AccountDisabled() As Boolean
        Get
            Return accountDisabledValue
        End Get
        Set(ByVal value As Boolean)
            accountDisabledValue = value
        End Set
    End Property
#End Region

    ''' <summary>
    ''' Memberwise copy; apart from the shared Password array, every field, including the inherited
    ''' ones, is a string or a Boolean, so the copy can change them without touching the original.
    ''' </summary>
    Public Function Clone() As Object Implements ICloneable.Clone
        Return Me.MemberwiseClone
    End Function

    Public Shadows Function CloneType() As TaskADCreateUserClass
        Return CType(Clone(), TaskADCreateUserClass)
    End Function

End Class
