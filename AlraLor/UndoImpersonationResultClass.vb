''' <summary>
''' Records what happened while undoing an impersonation. It holds whether a user profile was
''' loaded, the profile, token and duplicate token handles as text, whether the duplicate token was
''' used, the result of each undo step, and a list of error messages. Values are only stored, and
''' nothing here performs any step.
''' </summary>
Public Class UndoImpersonationResultClass

#Region "Variables - Public"
    Private bolIsProfileLoaded As Boolean
    ''' <summary>
    ''' Handles are kept as strings, not as handle types, so nothing here can close or use them;
    ''' each starts empty.
    ''' </summary>
    Private strProfileHandle As String = String.Empty
    Private strTokenHandle As String = String.Empty
    Private strDuplicateTokenHandle As String = String.Empty
    Private bolDuplicateTokenUsed As Boolean
    ''' <summary>
    ''' Each step result starts False, so a step that was never recorded looks the same as one that
    ''' failed, and a step that was skipped also reads False.
    ''' </summary>
    Private bolUnloadUserProfileResult As Boolean
    Private bolImpersonationContextUndoResult As Boolean
    Private bolCloseTokenHandleResult As Boolean
    Private bolCloseDuplicateTokenHandleResult As Boolean
    Private bolCloseProfileHandleResult As Boolean
    ''' <summary>
    ''' Starts empty and owned by this instance, and the setter swaps in the caller's list by
    ''' reference.
    ''' </summary>
    Private lstErrors As New List(Of String)
#End Region 'Variables - Public

#Region "Properties - Public"
    Public Property IsProfileLoaded() As Boolean
        Get
            Return bolIsProfileLoaded
        End Get
        Set(ByVal value As Boolean)
            bolIsProfileLoaded = value
        End Set
    End Property

    Public Property ProfileHandle() As String
        Get
            Return strProfileHandle
        End Get
        Set(ByVal value As String)
            strProfileHandle = value
        End Set
    End Property

    Public Property TokenHandle() As String
        Get
            Return strTokenHandle
        End Get
        Set(ByVal value As String)
            strTokenHandle = value
        End Set
    End Property

    Public Property DuplicateTokenHandle() As String
        Get
            Return strDuplicateTokenHandle
        End Get
        Set(ByVal value As String)
            strDuplicateTokenHandle = value
        End Set
    End Property

    Public Property DuplicateTokenUsed() As Boolean
        Get
            Return bolDuplicateTokenUsed
        End Get
        Set(ByVal value As Boolean)
            bolDuplicateTokenUsed = value
        End Set
    End Property

    Public Property UnloadUserProfileResult() As Boolean
        Get
            Return bolUnloadUserProfileResult
        End Get
        Set(ByVal value As Boolean)
            bolUnloadUserProfileResult = value
        End Set
    End Property

    Public Property ImpersonationContextUndoResult() As Boolean
        Get
            Return bolImpersonationContextUndoResult
        End Get
        Set(ByVal value As Boolean)
            bolImpersonationContextUndoResult = value
        End Set
    End Property

    Public Property CloseTokenHandleResult() As Boolean
        Get
            Return bolCloseTokenHandleResult
        End Get
        Set(ByVal value As Boolean)
            bolCloseTokenHandleResult = value
        End Set
    End Property

    Public Property CloseDuplicateTokenHandleResult() As Boolean
        Get
            Return bolCloseDuplicateTokenHandleResult
        End Get
        Set(ByVal value As Boolean)
            bolCloseDuplicateTokenHandleResult = value
        End Set
    End Property

    Public Property CloseProfileHandleResult() As Boolean
        Get
            Return bolCloseProfileHandleResult
        End Get
        Set(ByVal value As Boolean)
            bolCloseProfileHandleResult = value
        End Set
    End Property

    Public Property Errors() As List(Of String)
        Get
            Return lstErrors
        End Get
        Set(ByVal value As List(Of String))
            lstErrors = value
        End Set
    End Property
#End Region 'Properties - Public

End Class
