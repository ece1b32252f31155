''' <summary>
''' Describes a two-operand calculation with a target Name. Each side has a choice between a named
''' variable and a custom value (both default to Variable), a name, a TypeCode that starts as Int32
''' and a value kept as text; OperationType starts as Addition and also offers subtraction, division
''' and multiplication. Only RightHandValue has a default, "1", while LeftHandValue, both names and
''' Name start as Nothing. Nothing here parses the text values or performs the operation. Clone is a
''' MemberwiseClone, which gives an independent copy because every field is an enum, a TypeCode or
''' an immutable string.
''' </summary>
<Serializable()> _
Public Class TaskVariableCalculateClass
    Implements ICloneable

    Enum OperationT
        Addition
        Subtraction
        Division
        Multiplication
    End Enum

    Enum VariableChoiceT
        Variable
        CustomValue
    End Enum

    Private _OperationType As TaskVariableCalculateClass.OperationT = OperationT.Addition
    Private _Name As String
    Private _LeftHandChoice As VariableChoiceT = VariableChoiceT.Variable
    Private _LeftHandName As String
    Private _LeftHandObjectType As TypeCode = TypeCode.Int32
    Private _LeftHandValue As String
    Private _RightHandChoice As VariableChoiceT = VariableChoiceT.Variable
    Private _RightHandName As String
    Private _RightHandObjectType As TypeCode = TypeCode.Int32
    Private _RightHandValue As String = "1"

    Public Property OperationType() As TaskVariableCalculateClass.OperationT
        Get
            Return _OperationType
        End Get
        Set(ByVal Value As TaskVariableCalculateClass.OperationT)
            _OperationType = Value
        End Set
    End Property

    Public Property Name() As String
        Get
            Return _Name
        End Get
        Set(ByVal Value As String)
            _Name = Value
        End Set
    End Property

    Public Property LeftHandChoice() As TaskVariableCalculateClass.VariableChoiceT
        Get
            Return _LeftHandChoice
        End Get
        Set(ByVal Value As TaskVariableCalculateClass.VariableChoiceT)
            _LeftHandChoice = Value
        End Set
    End Property

    Public Property LeftHandName() As String
        Get
            Return _LeftHandName
        End Get
        Set(ByVal Value As String)
            _LeftHandName = Value
        End Set
    End Property

    Public Property LeftHandObjectType() As TypeCode
        Get
            Return _LeftHandObjectType
        End Get
        Set(ByVal Value As TypeCode)
            _LeftHandObjectType = Value
        End Set
    End Property


    Public Property LeftHandValue() As String
        Get
            Return _LeftHandValue
        End Get
        Set(ByVal Value As String)
            _LeftHandValue = Value
        End Set
    End Property

    Public Property RightHandChoice() As TaskVariableCalculateClass.VariableChoiceT
        Get
            Return _RightHandChoice
        End Get
        Set(ByVal Value As TaskVariableCalculateClass.VariableChoiceT)
            _RightHandChoice = Value
        End Set
    End Property

    Public Property RightHandName() As String
        Get
            Return _RightHandName
        End Get
        Set(ByVal Value As String)
            _RightHandName = Value
        End Set
    End Property

    Public Property RightHandObjectType() As TypeCode
        Get
            Return _RightHandObjectType
        End Get
        Set(ByVal Value As TypeCode)
            _RightHandObjectType = Value
        End Set
    End Property


    Public Property RightHandValue() As String
        Get
            Return _RightHandValue
        End Get
        Set(ByVal Value As String)
            _RightHandValue = Value
        End Set
    End Property

    Public Function Clone() As Object Implements System.ICloneable.Clone
        Return Me.MemberwiseClone()
    End Function

End Class
