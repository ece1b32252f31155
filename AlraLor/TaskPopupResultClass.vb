''' <summary>
''' Stores one popup result rule: the kind of input and the input Id it refers to, a condition, a
''' value with its TypeCode, and a TaskClass result. Nothing here evaluates the rule. Each new rule
''' gets a fresh GUID string as its Id.
''' </summary>
Public Class TaskPopupResultClass
    Implements ICloneable

    Private strId As String = System.Guid.NewGuid.ToString
    Property Id As String
        Get
            Return strId
        End Get
        Set(value As String)
            strId = value
        End Set
    End Property

    Private typInputType As TaskPopupClass.PopupInputT = TaskPopupClass.PopupInputT.InputControl
Property InputType As TaskPopupClass.PopupInputT
Get
Return typInputType
End Get
Set(value As TaskPopupClass.PopupInputT)
typInputType = value
End Set
End Property

Private strInputId As String = String.Empty
Property InputId As String
Get
Return strInputId
End Get
Set(value As String)
strInputId = value
End Set
End Property

Private typCondition As ConditionClass.ConditionCheckT = ConditionClass.ConditionCheckT.Equal
Property Condition As ConditionClass.ConditionCheckT
Get
Return typCondition
End Get
Set(value As ConditionClass.ConditionCheckT)
typCondition = value
End Set
End Property

Private typValueType As TypeCode = TypeCode.String
Property ValueType As TypeCode
Get
Return typValueType
End Get
Set(value As TypeCode)
typValueType = value
End Set
End Property

''' <summary>
''' The defaults pair the string "Ok" with TypeCode.String, the Equal condition and the Success
''' result.
''' </summary>
Private strResultValue As String = "Ok"
Property ResultValue As String
Get
Return strResultValue
End Get
Set(value As String)
strResultValue = value
End Set
End Property

Private typResult As TaskClass.TaskResultT = TaskClass.TaskResultT.Success
Property Result As TaskClass.TaskResultT
Get
Return typResult
End Get
Set(value As TaskClass.TaskResultT)
typResult = value
End Set
End Property

    ''' <summary>
    ''' Every field is a string or an enum, so the shallow copy is independent; the Id is copied too
    ''' rather than regenerated.
    ''' </summary>
    Public Function Clone() As Object Implements ICloneable.Clone
        Return Me.MemberwiseClone
    End Function

    Public Function CloneType() As TaskPopupResultClass
        Return DirectCast(Me.Clone, TaskPopupResultClass)
    End Function
End Class
