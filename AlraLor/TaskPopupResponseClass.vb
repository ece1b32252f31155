' Carries the answer from a popup: what closed it, the Windows Forms dialog result and the entered
' input values. The defaults NotSet and DialogResult.None mark a response that nothing has filled
' in yet. InputValues starts as an empty list rather than Nothing.
Imports System.Windows.Forms

Public Class TaskPopupResponseClass
    ''' <summary>
    ''' NotSet is the last member, not the zero value, which is why the field below starts at NotSet
    ''' explicitly.
    ''' </summary>
    Public Enum TaskPopupCloseSourceT
        InputButton
        CloseButton
        Timeout
        AutoClose
        NotSet
    End Enum

    Private typTaskPopupCloseSourceType As TaskPopupCloseSourceT = TaskPopupCloseSourceT.NotSet
    Public Property TaskPopupCloseSourceType() As TaskPopupCloseSourceT
        Get
            Return typTaskPopupCloseSourceType
        End Get
        Set(ByVal value As TaskPopupCloseSourceT)
            typTaskPopupCloseSourceType = value
        End Set
    End Property

    Private typDialogResult As DialogResult = DialogResult.None
    Public Property DialogResult() As DialogResult
        Get
            Return typDialogResult
        End Get
        Set(ByVal value As DialogResult)
            typDialogResult = value
        End Set
    End Property

    Private lstInputValues As New List(Of TaskPopupInputValueClass)
    Public Property InputValues() As List(Of TaskPopupInputValueClass)
        Get
            Return lstInputValues
        End Get
        Set(ByVal value As List(Of TaskPopupInputValueClass))
            lstInputValues = value
        End Set
    End Property
End Class
