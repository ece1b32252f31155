''' <summary>
''' Runnable, endable process contract with a TimeOut method taking untyped state.
''' </summary>
Public Interface ITaskProcess
    Sub Run()
    Sub TimeOut(ByVal state As Object)
    Sub EndProcess()
End Interface
