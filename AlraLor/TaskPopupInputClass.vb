''' <summary>
''' Extends the input core data with an Id and a display Order and makes inputs sortable. A new
''' input gets a fresh GUID string as its Id and an Order of 1, so inputs left at that Order compare
''' as equal unless alphabetical sorting is on. Clone is shallow and copies the Id, so a clone and
''' its source carry the same Id. The core class below holds the caption, value and display settings
''' and is marked Serializable.
''' </summary>
Public Class TaskPopupInputClass
    Inherits TaskPopupInputCoreClass
    Implements IComparable
    Implements ICloneable

    Private strId As String = System.Guid.NewGuid.ToString
    Public Property Id() As String
        Get
            Return strId
        End Get
        Set(ByVal value As String)
            strId = value
        End Set
    End Property

    Private intOrder As Integer = 1
    Public Property Order() As Integer
        Get
            Return intOrder
        End Get
        Set(ByVal value As Integer)
            intOrder = value
        End Set
    End Property

    ''' <summary>
    ''' Sorting follows only this instance's SortAlphabetically flag. When it is on, captions are
    ''' compared with the culture-aware String.CompareTo; otherwise Order decides. For example,
    ''' Order 2 against Order 5 gives a negative result, so the first item sorts earlier.
    ''' </summary>
    Public Function CompareTo(ByVal obj As Object) As Integer _
        Implements IComparable.CompareTo

        ' CType throws if obj is not a TaskPopupInputClass, so a sorted list must hold only this
        ' type.
        Dim objComp As TaskPopupInputClass = CType(obj, TaskPopupInputClass)

        If Me.SortAlphabetically Then
            Return Me.Caption.CompareTo(objComp.Caption)
        Else
            Return Me.Order.CompareTo(objComp.Order)
        End If
    End Function

    Public Function Clone() As Object Implements ICloneable.Clone
        Return Me.MemberwiseClone
    End Function

    Public Function CloneType() As TaskPopupInputClass
        Return DirectCast(Me.Clone, TaskPopupInputClass)
    End Function
End Class

<Serializable()>
Public Class TaskPopupInputCoreClass

    Private strCaption As String
    Public Property Caption() As String
        Get
            Return strCaption
        End Get
        Set(ByVal value As String)
            strCaption = value
        End Set
    End Property

    Private strInputValue As String
    Public Property InputValue() As String
        Get
            Return strInputValue
        End Get
        Set(ByVal value As String)
            strInputValue = value
        End Set
    End Property

    Private bolMaskInput As Boolean
    Public Property MaskInput() As Boolean
        Get
            Return bolMaskInput
        End Get
        Set(ByVal value As Boolean)
            bolMaskInput = value
        End Set
    End Property

    Private bolSelected As Boolean
    Public Property Selected() As Boolean
        Get
            Return bolSelected
        End Get
        Set(ByVal value As Boolean)
            bolSelected = value
        End Set
    End Property

    ''' <summary>
    ''' SelectedValue starts empty, while Caption and InputValue start as Nothing.
    ''' </summary>
    Private strSelectedValue As String = String.Empty
    Public Property SelectedValue() As String
        Get
            Return strSelectedValue
        End Get
        Set(ByVal value As String)
            strSelectedValue = value
        End Set
    End Property

    Private bolUseValueAsCaption As Boolean = True
    Public Property UseValueAsCaption() As Boolean
        Get
            Return bolUseValueAsCaption
        End Get
        Set(ByVal value As Boolean)
            bolUseValueAsCaption = value
        End Set
    End Property

    Private bolSortAlphabetically As Boolean
    Public Property SortAlphabetically() As Boolean
        Get
            Return bolSortAlphabetically
        End Get
        Set(ByVal value As Boolean)
            bolSortAlphabetically = value
        End Set
    End Property


    ''' <summary>
    ''' Reuses the SQL output separator enum, with Semicolon as the default.
    ''' </summary>
    Private typInputSeparator As TaskSQLOutputSettingsClass.FieldSeparatorCharT = TaskSQLOutputSettingsClass.FieldSeparatorCharT.Semicolon
    Public Property InputSeparator() As TaskSQLOutputSettingsClass.FieldSeparatorCharT
        Get
            Return typInputSeparator
        End Get
        Set(ByVal value As TaskSQLOutputSettingsClass.FieldSeparatorCharT)
            typInputSeparator = value
        End Set
    End Property
End Class
