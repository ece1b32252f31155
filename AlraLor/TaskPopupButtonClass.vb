''' <summary>
''' Describes one popup button: its kind, a text value and whether it is selected, with a shallow
''' Clone that suffices since each field is an enum, string or flag. ButtonValue is set once from
''' the kind in the constructor and does not follow later ButtonType changes, so callers must keep
''' the two in step.
''' </summary>
Public Class TaskPopupButtonClass
    Implements ICloneable

    Public Enum ButtonT
        OK
        Cancel
        Retry
        Ignore
        Yes
        No
        Abort
    End Enum

    ''' <summary>
    ''' Walks every member and returns the first whose name equals the text; with no match the
    ''' function ends without a Return and yields the enum's default value, OK.
    ''' </summary>
    Public Shared Function StringToButton(strButton As String) As ButtonT
        For Each itmButton As ButtonT In [Enum].GetValues(GetType(ButtonT))
            If CType(itmButton, [Enum]).ToString = strButton Then
                Return itmButton
            End If
        Next
    End Function

    Public Sub New()
        ' Field initializers run before this body, so ButtonType is already OK here and
        ' ButtonValue starts as "OK".
        strButtonValue = CType(ButtonType, [Enum]).ToString
    End Sub

    Private typButtonType As ButtonT = ButtonT.OK
    Public Property ButtonType() As ButtonT
        Get
            Return typButtonType
        End Get
        Set(ByVal value As ButtonT)
            typButtonType = value
        End Set
    End Property

    Private strButtonValue As String
    Public Property ButtonValue() As String
        Get
            Return strButtonValue
        End Get
        Set(ByVal value As String)
            strButtonValue = value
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

    Public Function Clone() As Object Implements ICloneable.Clone
        Return Me.MemberwiseClone
    End Function

    Public Function CloneType() As TaskPopupButtonClass
        Return DirectCast(Me.Clone, TaskPopupButtonClass)
    End Function
End Class
