''' <summary>
''' Serializable bundle of a byte array, a config flag and output settings, exposed as public
''' fields.
''' </summary>
<Serializable()> Public Class ProcessExecuteTaskAssemblyInfoClass
    Public MRMethodBytes As Byte()
    Public LoadAppConfig As Boolean
    Public OutputSettings As ReflectionOutputClass
End Class
