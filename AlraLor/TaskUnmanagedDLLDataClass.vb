''' <summary>
''' Plain field bag naming a DLL function by path and name, with parameter TypeCodes and values,
''' return TypeCode and calling convention.
''' </summary>
<Serializable()> _
Public Class TaskUnmanagedDLLDataClass

    Public Path As String

    Public FunctionName As String

    Public Parameters() As TypeCode
    Public ParametersValue() As Object

    Public ReturnType As TypeCode

    Public CallingConvention As TaskUnmanagedDLLExecuteClass.CallingConventionT

End Class
