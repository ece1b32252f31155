' Converts objects to compact UTF-8 XML bytes and back with XmlSerializer. Serialization reads
' shared writer settings and a namespace map that PrepareWriterSettings fills once, and
' XmlSerialize uses them without checking, so PrepareWriterSettings must run first or the library
' defaults apply. Deserialization needs no setup and only uses a target type.
Imports System.IO
Imports System.Text
Imports System.Xml.Serialization
Imports System.Xml

Public Class SerializationHelper
    ''' <summary>
    ''' Set on the first PrepareWriterSettings call so later calls leave the shared objects alone;
    ''' otherwise namespaces.Add("", "") would run again on every call.
    ''' </summary>
    Private Shared IsWriterSettingsSet As Boolean
    Private Shared ReadOnly defaultEncoding As Encoding = Encoding.UTF8
    Private Shared ReadOnly namespaces As XmlSerializerNamespaces = New XmlSerializerNamespaces
    Private Shared ReadOnly writersettings As XmlWriterSettings = New XmlWriterSettings

    Public Shared Sub PrepareWriterSettings()
        If Not IsWriterSettingsSet Then
            IsWriterSettingsSet = True
            ' Mapping the empty prefix to the empty namespace stops XmlSerializer from writing its
            ' default xsi and xsd declarations on the root element.
            namespaces.Add("", "")
            writersettings.OmitXmlDeclaration = True
            writersettings.Encoding = Encoding.UTF8
            writersettings.Indent = False
            ' Entitize writes newline characters as character references, so they survive in the
            ' single-line, non-indented output.
            writersettings.NewLineHandling = NewLineHandling.Entitize
            ' With character checking off, the writer emits characters outside the XML range
            ' instead of throwing.
            writersettings.CheckCharacters = False
        End If
    End Sub

    ''' <summary>
    ''' Builds a new XmlSerializer for the runtime type on each call, so a Nothing argument fails at
    ''' GetType.
    ''' </summary>
    <Reflection.Obfuscation(Feature:="EXCLUDENECROBIT", Exclude:=False)> _
    Public Shared Function XmlSerialize(serializableObject As Object) As Byte()
        Dim ser As XmlSerializer = New XmlSerializer(serializableObject.GetType)
        Dim mem As MemoryStream = New MemoryStream
        Dim xmlwriter1 As XmlWriter = XmlWriter.Create(mem, writersettings)
        ser.Serialize(xmlwriter1, serializableObject, namespaces)
        ' The writer is closed first so its buffered output reaches the stream; ToArray still
        ' returns the bytes after the MemoryStream is closed.
        xmlwriter1.Close()
        mem.Close()
        Return mem.ToArray
    End Function

    ''' <summary>
    ''' Only the runtime type of serializableObject is used; that instance is not filled, and a new
    ''' object is returned instead.
    ''' </summary>
    <Reflection.Obfuscation(Feature:="EXCLUDENECROBIT", Exclude:=False)> _
    Public Shared Function XmlDeSerialize(xmlbytearr As Byte(), serializableObject As Object) As Object
        Dim ser As XmlSerializer = New XmlSerializer(serializableObject.GetType)
        Dim mem As MemoryStream = New MemoryStream(xmlbytearr)
        Return ser.Deserialize(mem)
    End Function

    ''' <summary>
    ''' Same as the overload above, but the caller passes the target type directly.
    ''' </summary>
    <Reflection.Obfuscation(Feature:="EXCLUDENECROBIT", Exclude:=False)> _
    Public Shared Function XmlDeSerialize(xmlbytearr As Byte(), objectType As Type) As Object
        Dim ser As XmlSerializer = New XmlSerializer(objectType)
        Dim mem As MemoryStream = New MemoryStream(xmlbytearr)
        Return ser.Deserialize(mem)
    End Function

End Class
