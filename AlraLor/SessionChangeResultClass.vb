''' <summary>
''' Reports one session change with its user target, user name and domain; CloneType makes a shallow
''' copy, which is enough because every field is an enum or a string.
''' </summary>
Public Class SessionChangeResultClass
    Public Property SessionChangeType As SessionChangeEventClass.SessionChangeT
    Public Property UserTargetType As EnumClass.UserTargetT = EnumClass.UserTargetT.AllUsers
    Public Property UserName As String
    Public Property Domain As String

    Public Function CloneType() As SessionChangeResultClass
        Return DirectCast(Me.MemberwiseClone(), SessionChangeResultClass)
    End Function
End Class
