''' <summary>
''' Holds every setting of a popup task: text and title, window placement and behaviour flags, icon
''' and sound, buttons, input controls and their source, targets, result rules and the kind of
''' output. Defaults make a new instance a modal, top-most, auto-closing popup using the OkCancel
''' combination. Clone is the only method with logic. It copies the object, then rebuilds the
''' button, input and result lists with a copy of each item, and passes TargetList through
''' JobClass.CloneList.
''' </summary>
Public Class TaskPopupClass
    Implements ICloneable


    ''' <summary>
    ''' Named button sets, defaulting to OkCancel below. The Buttons list holds separate
    ''' TaskPopupButtonClass items, and nothing in this class keeps the two in step.
    ''' </summary>
    Public Enum PopupButtonComboT
        Ok
        OkCancel
        AbortRetryIgnore
        RetryCancel
        YesNo
        YesNoCancel
    End Enum

    ''' <summary>
    ''' Ways to show the inputs; PopupInputDisplayType defaults to RadioButton.
    ''' </summary>
    Public Enum PopupInputDisplayT
        Button
        Text
        RadioButton
        CheckBox
        ComboBox
    End Enum

    ''' <summary>
    ''' TaskPopupResultClass uses these for its InputType, defaulting there to InputControl.
    ''' </summary>
    Public Enum PopupInputT
        MessageButton
        InputControl
        CloseButton
        AutoClose
        Timeout
    End Enum

    Public Enum PopupIconT
        Information
        Exclamation
        Question
        [Error]
    End Enum

    Public Enum PopupSoundT
        Sound1
        Sound2
    End Enum

    ''' <summary>
    ''' Placement choices for the window; the Location default is CenterParent, not the first
    ''' member.
    ''' </summary>
    Public Enum PopupLocationT
        CenterScreen
        CenterParent
        WindowsDefaultBounds
        WindowsDefaultLocation
    End Enum

    ''' <summary>
    ''' Used by VCClientTargetType, which defaults to Groups.
    ''' </summary>
    Public Enum PopupVCClientTargetT
        Groups
        Users
    End Enum


    ''' <summary>
    ''' OutputType picks one of these and starts at DialogResult.
    ''' </summary>
    Public Enum PopupOutputT
        DialogResult
        InputValues
    End Enum

    Public Enum PopupInputDisplaySourceT
        Manual
        VariableValue
    End Enum

    ''' <summary>
    ''' TargetType picks one of these and starts at VCClient, the second member.
    ''' </summary>
    Public Enum PopupTargetT
        VCTrayClient
        VCClient
    End Enum

    ''' <summary>
    ''' Placeholder value held until a caller sets a title.
    ''' </summary>
    Private strTitle As String = "Popup title"
    Public Property Title() As String
        Get
            Return strTitle
        End Get
        Set(ByVal value As String)
            strTitle = value
        End Set
    End Property

    Private strMessage As String = String.Empty
    Public Property Message() As String
        Get
            Return strMessage
        End Get
        Set(ByVal value As String)
            strMessage = value
        End Set
    End Property

    ''' <summary>
    ''' ShowMessage, Modal, TopMost, BlinkInTaskbar, AutoClose, PlaySound and IncludeCaption all
    ''' start True, so those behaviours are on for a new popup; PopupExecutor alone starts False.
    ''' </summary>
    Private bolShowMessage As Boolean = True
    Public Property ShowMessage() As Boolean
        Get
            Return bolShowMessage
        End Get
        Set(ByVal value As Boolean)
            bolShowMessage = value
        End Set
    End Property

    Private typLocation As PopupLocationT = PopupLocationT.CenterParent
    Public Property Location() As PopupLocationT
        Get
            Return typLocation
        End Get
        Set(ByVal value As PopupLocationT)
            typLocation = value
        End Set
    End Property

    Private bolModal As Boolean = True
    Public Property Modal() As Boolean
        Get
            Return bolModal
        End Get
        Set(ByVal value As Boolean)
            bolModal = value
        End Set
    End Property

    Private bolTopMost As Boolean = True
    Public Property TopMost() As Boolean
        Get
            Return bolTopMost
        End Get
        Set(ByVal value As Boolean)
            bolTopMost = value
        End Set
    End Property

    Private bolBlinkInTaskbar As Boolean = True
    Public Property BlinkInTaskbar() As Boolean
        Get
            Return bolBlinkInTaskbar
        End Get
        Set(ByVal value As Boolean)
            bolBlinkInTaskbar = value
        End Set
    End Property


    Private typIcon As PopupIconT = PopupIconT.Information
    Public Property Icon() As PopupIconT
        Get
            Return typIcon
        End Get
        Set(ByVal value As PopupIconT)
            typIcon = value
        End Set
    End Property

    Private bolAutoClose As Boolean = True
    Public Property AutoClose() As Boolean
        Get
            Return bolAutoClose
        End Get
        Set(ByVal value As Boolean)
            bolAutoClose = value
        End Set
    End Property

    ''' <summary>
    ''' Stored as given with no range check, so zero or a negative count is kept as is; 60 is the
    ''' default.
    ''' </summary>
    Private intAutoCloseSeconds As Integer = 60
    Public Property AutoCloseSeconds() As Integer
        Get
            Return intAutoCloseSeconds
        End Get
        Set(ByVal value As Integer)
            intAutoCloseSeconds = value
        End Set
    End Property

    Private bolPlaySound As Boolean = True
    Public Property PlaySound() As Boolean
        Get
            Return bolPlaySound
        End Get
        Set(ByVal value As Boolean)
            bolPlaySound = value
        End Set
    End Property

    Private typSound As PopupSoundT = PopupSoundT.Sound1
    Public Property Sound() As PopupSoundT
        Get
            Return typSound
        End Get
        Set(ByVal value As PopupSoundT)
            typSound = value
        End Set
    End Property

    Private typButtonCombo As PopupButtonComboT = PopupButtonComboT.OkCancel
    Public Property ButtonType() As PopupButtonComboT
        Get
            Return typButtonCombo
        End Get
        Set(ByVal value As PopupButtonComboT)
            typButtonCombo = value
        End Set
    End Property

    Private lstButtons As New List(Of TaskPopupButtonClass)
    Public Property Buttons() As List(Of TaskPopupButtonClass)
        Get
            Return lstButtons
        End Get
        Set(ByVal value As List(Of TaskPopupButtonClass))
            lstButtons = Value
        End Set
    End Property

    Private bolPopupExecutor As Boolean
    Public Property PopupExecutor As Boolean
        Get
            Return bolPopupExecutor
        End Get
        Set(value As Boolean)
            bolPopupExecutor = value
        End Set
    End Property

    Private typTargetType As PopupTargetT = PopupTargetT.VCClient

    Public Property TargetType() As PopupTargetT
        Get
            Return typTargetType
        End Get
        Set(ByVal value As PopupTargetT)
            typTargetType = value
        End Set
    End Property

    ''' <summary>
    ''' A private auto-property acts as the backing store for VCClientTargetType. It behaves like a
    ''' plain field, and its default is Groups.
    ''' </summary>
    Private Property typVCClientTargetType As PopupVCClientTargetT = PopupVCClientTargetT.Groups
    Public Property VCClientTargetType() As PopupVCClientTargetT
        Get
            Return typVCClientTargetType
        End Get
        Set(ByVal value As PopupVCClientTargetT)
            typVCClientTargetType = value
        End Set
    End Property

    ''' <summary>
    ''' A list of target names, empty at first. Clone passes it to JobClass.CloneList instead of
    ''' copying the items itself.
    ''' </summary>
    Private typTargetList As New List(Of String)
    Public Property TargetList() As List(Of String)
        Get
            Return typTargetList
        End Get
        Set(ByVal value As List(Of String))
            typTargetList = value
        End Set
    End Property

    Private typInputDisplaySource As PopupInputDisplaySourceT = PopupInputDisplaySourceT.Manual
    Public Property InputDisplaySource() As PopupInputDisplaySourceT
        Get
            Return typInputDisplaySource
        End Get
        Set(ByVal value As PopupInputDisplaySourceT)
            typInputDisplaySource = value
        End Set
    End Property

    ''' <summary>
    ''' A single TaskPopupInputCoreClass, created here so that it is never Nothing on a new
    ''' instance. Clone does not replace it, so a copy and its source share this object.
    ''' </summary>
    Private typVariableInput As New TaskPopupInputCoreClass
    Public Property VariableInput() As TaskPopupInputCoreClass
        Get
            Return typVariableInput
        End Get
        Set(ByVal value As TaskPopupInputCoreClass)
            typVariableInput = value
        End Set
    End Property

    Private typPopupInputDisplayType As PopupInputDisplayT = PopupInputDisplayT.RadioButton
    Public Property PopupInputDisplayType() As PopupInputDisplayT
        Get
            Return typPopupInputDisplayType
        End Get
        Set(ByVal value As PopupInputDisplayT)
            typPopupInputDisplayType = value
        End Set
    End Property

    ''' <summary>
    ''' Starts empty and holds TaskPopupInputClass items, each with its own Id and Order; Clone
    ''' copies each item.
    ''' </summary>
    Private typInputList As New List(Of TaskPopupInputClass)
    Public Property InputList() As List(Of TaskPopupInputClass)
        Get
            Return typInputList
        End Get
        Set(ByVal value As List(Of TaskPopupInputClass))
            typInputList = Value
        End Set
    End Property

    Private typResultList As New List(Of TaskPopupResultClass)
    Public Property ResultList() As List(Of TaskPopupResultClass)
        Get
            Return typResultList
        End Get
        Set(ByVal value As List(Of TaskPopupResultClass))
            typResultList = Value
        End Set
    End Property


    Private typOutputType As PopupOutputT = PopupOutputT.DialogResult
    Public Property OutputType() As PopupOutputT
        Get
            Return typOutputType
        End Get
        Set(ByVal value As PopupOutputT)
            typOutputType = value
        End Set
    End Property

    Private bolIncludeCaption As Boolean = True
    Public Property IncludeCaption() As Boolean
        Get
            Return bolIncludeCaption
        End Get
        Set(ByVal value As Boolean)
            bolIncludeCaption = value
        End Set
    End Property

    ''' <summary>
    ''' After MemberwiseClone, fields not replaced below still point at the source's objects.
    ''' Strings, enums and flags need no further copy.
    ''' </summary>
    Public Function Clone() As Object Implements ICloneable.Clone
        ' With Option Strict off here, the Object from MemberwiseClone narrows to TaskPopupClass
        ' implicitly.
        Dim obj As TaskPopupClass = MyBase.MemberwiseClone()

        obj.TargetList = JobClass.CloneList(Me.TargetList)

        ' A new list is assigned before the loop, but the loop reads Me.InputList, so the source's
        ' items are the ones copied. Each CloneType keeps the item's Id.
        obj.InputList = New List(Of TaskPopupInputClass)
        For Each itmInput As TaskPopupInputClass In Me.InputList
            obj.InputList.Add(itmInput.CloneType)
        Next

        ' The same pattern is used for buttons; each copy keeps its ButtonValue and Selected
        ' state.
        obj.Buttons = New List(Of TaskPopupButtonClass)
        For Each itmButton As TaskPopupButtonClass In Me.Buttons
            obj.Buttons.Add(itmButton.CloneType)
        Next

        ' Result rules are copied the same way, and each copy keeps its InputId. Because the input
        ' copies kept their Ids too, rules in the copy still match inputs in the copy.
        obj.ResultList = New List(Of TaskPopupResultClass)
        For Each itmResult As TaskPopupResultClass In Me.ResultList
            obj.ResultList.Add(itmResult.CloneType)
        Next

        Return obj
    End Function
    Public Function CloneType() As TaskPopupClass
        Return DirectCast(Me.Clone, TaskPopupClass)
    End Function

End Class
