''' <summary>
''' Marks a class whose names must stay readable, because they are written to and read from files.
''' </summary>
<AttributeUsage(AttributeTargets.Class)> _
Public NotInheritable Class DoNotObfuscate
    Inherits Attribute
End Class
