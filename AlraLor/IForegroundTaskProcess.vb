''' <summary>
''' Contract for a process that can be run and later ended.
''' </summary>
Public Interface IForegroundTaskProcess
    Sub Run()
    Sub EndProcess()
End Interface
