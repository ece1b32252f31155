''' <summary>
''' Describes reading items from a list by title, with a CAML query, a list of BooleanKeyValuePair
''' entries and output settings, on top of inherited shared settings. Clone copies the two reference
''' members it owns, so the copy does not share them with the original.
''' </summary>
Public Class TaskSharepointGetListItemsClass
    Inherits TaskSharepointCommonClass
    Implements ICloneable
    Private strListTitle As String
    Property ListTitle() As String
        Get
            Return strListTitle
        End Get
        Set(value As String)
            strListTitle = value
        End Set
    End Property

    ''' <summary>
    ''' Defaults to a CAML view whose Query element is empty.
    ''' </summary>
    Private strCAMLQuery As String = "<View><Query></Query></View>"
    Property CAMLQuery() As String
        Get
            Return strCAMLQuery
        End Get
        Set(value As String)
            strCAMLQuery = value
        End Set
    End Property

    Private lstFields As New System.Collections.Generic.List(Of BooleanKeyValuePair)
    Property Fields() As System.Collections.Generic.List(Of BooleanKeyValuePair)
        Get
            Return lstFields
        End Get
        Set(value As System.Collections.Generic.List(Of BooleanKeyValuePair))
            lstFields = value
        End Set
    End Property

    Private typOutput As New TaskSQLOutputSettingsClass
    Property Output() As TaskSQLOutputSettingsClass
        Get
            Return typOutput
        End Get
        Set(value As TaskSQLOutputSettingsClass)
            typOutput = value
        End Set
    End Property

    Function Clone() As Object Implements System.ICloneable.Clone
        Dim objClone As TaskSharepointGetListItemsClass = CType(Me.MemberwiseClone(), TaskSharepointGetListItemsClass)

        objClone.Fields = TaskClass.CloneBooleanKeyValuePairList(objClone.Fields)
        ' Output is cloned from Me rather than objClone, though both still point at the same
        ' object here. If Output was set to Nothing, this throws.
        objClone.Output = CType(Me.Output.Clone(), TaskSQLOutputSettingsClass)

        Return objClone
    End Function

    Function CloneType() As TaskSharepointGetListItemsClass
        Return CType(Me.Clone(), TaskSharepointGetListItemsClass)
    End Function
End Class
