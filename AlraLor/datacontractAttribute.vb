''' <summary>
''' VB ignores case, so DataContract attributes inside AlraLor bind to this class first.
''' </summary>
Friend NotInheritable Class datacontractAttribute
    Inherits Attribute
End Class
