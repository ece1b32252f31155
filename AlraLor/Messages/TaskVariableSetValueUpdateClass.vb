' Carries a value update for one task of one job, with the value already in byte form; the class
' only stores what it is given.
Imports System.Xml.Serialization

Namespace Messages
Public Class TaskVariableSetValueUpdateClass
    Private strJobId As String
    Property JobId() As String
        Get
            Return strJobId
        End Get
        Set(value As String)
            strJobId = value
        End Set
    End Property

    Private strTaskId As String
    Property TaskId() As String
        Get
            Return strTaskId
        End Get
        Set(value As String)
            strTaskId = value
        End Set
    End Property

    ''' <summary>
    ''' The array is stored and returned by reference, so later changes a caller makes to it show
    ''' through.
    ''' </summary>
    Private objValueObject() As Byte
    Property ValueObject() As Byte()
        Get
            Return objValueObject
        End Get
        Set(value As Byte())
            objValueObject = value
        End Set
    End Property
End Class
End Namespace
