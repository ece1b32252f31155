' Abstract DataContract base whose KnownType attribute names the shared method DerivedTypes. The
' DataContract serializer calls that method to learn the extra types it may meet.
Imports System.Collections.Generic
Imports System.Linq
Imports System.Reflection
Imports System.Runtime.Serialization
Imports System.ServiceModel
Imports System.Xml.Serialization

<DataContract()>
<KnownType("DerivedTypes")>
Public MustInherit Class VCMessage

    Private Shared Function DerivedTypes() As Type()
        Dim mainType As Type = GetType(MessageClass)
        Return GetDerivedTypes(mainType, Assembly.GetAssembly(GetType(MessageClass))).ToArray()
    End Function

    Private Shared Function GetDerivedTypes(ByVal type As Type, ByVal baseType As [Assembly]) As IEnumerable(Of Type)
        ' Returns the declared type of each public field of the given type; DerivedTypes passes
        ' MessageClass here.
        Return type.GetFields().Select(Function(propertyInfo) propertyInfo.FieldType).ToArray()
    End Function

End Class
