' Configures an SQL-polling event: connection, credential, timeout, interval, a command held as
' bytes with typed parameters, and a condition that compares a value of ValueType against Value1.
' LastValue and LastValueSet hold state from an earlier result, and Clone drops that state while
' copying the settings.
Imports System.Data

Public Class SQLEventClass
    Implements ICloneable

    Public Property Connection As String = String.Empty
    Public Property Credential As String = String.Empty
    Public Property CommandTimeout As Integer = 0
    Public Property Interval As Integer = 60

    Public Property CommandType As CommandType = CommandType.Text
    ''' <summary>
    ''' Starts as Nothing, and the MemberwiseClone in Clone hands the copy the same array.
    ''' </summary>
    Public Property Command As Byte()
    Public Property Parameters As New List(Of SQLParameterClass)

    Public Property ConditionCheckType As ConditionClass.ConditionCheckT = ConditionClass.ConditionCheckT.Equal
    Public Property ValueType As TypeCode = TypeCode.String
    Public Property Value1 As String

    ''' <summary>
    ''' Kept beside LastValue because a Nothing LastValue alone cannot show whether a value was
    ''' recorded.
    ''' </summary>
    Public Property LastValueSet As Boolean
    Public Property LastValue As Object = Nothing
    Public Property SameAsLastResultAction As TriggerClass.TimeOutActionT = TriggerClass.TimeOutActionT.FireTrigger

#Region "Standard cloning functions"

    Public Function Clone() As Object Implements System.ICloneable.Clone
        Dim sql As SQLEventClass = DirectCast(Me.MemberwiseClone(), SQLEventClass)

        ' Replaces the list that MemberwiseClone shared and clones each parameter, so edits to the
        ' copy's parameters leave the original untouched.
        sql.Parameters = New List(Of SQLParameterClass)
        For Each item As SQLParameterClass In Parameters
            sql.Parameters.Add(item.CloneType)
        Next

        ' Resets the recorded result, so the copy starts without the original's last value.
        sql.LastValue = Nothing
        sql.LastValueSet = False

        Return sql
    End Function

    ''' <summary>
    ''' Typed wrapper over Clone that returns the same reset copy.
    ''' </summary>
    Public Function CLoneType() As SQLEventClass
        Return DirectCast(Clone, SQLEventClass)
    End Function

#End Region

End Class
