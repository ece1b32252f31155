Module Timer
    Declare Function QueryPerformanceCounter Lib "Kernel32" (ByRef X As Long) As Short
    Declare Function QueryPerformanceFrequency Lib "Kernel32" (ByRef X As Long) As Short

    Function StartTimer() As Long
        'This is used to time the running of a job
        Dim currenttime As Long
        ' Returns raw counter ticks, not seconds; pass the start and stop values to CalcTimer to
        ' get elapsed time.
        QueryPerformanceCounter(currenttime)
        StartTimer = currenttime
    End Function

    Function StopTimer() As Long
        'This is used to time the running of a job
        Dim currenttime As Long
        QueryPerformanceCounter(currenttime)
        StopTimer = currenttime
    End Function

    Function Frequency() As Long
        'This is used to time the running of a job
        Dim currenttime As Long
        QueryPerformanceFrequency(currenttime)
        Frequency = currenttime
    End Function

    Function CalcTimer(ByVal starttime As Long, ByVal stoptime As Long) As Double
        'This is used to time the running of a job
        Dim Freq As Long
        Freq = Frequency()
        ' Ticks divided by ticks per second give seconds, e.g. 7,000,000 ticks at 3,500,000 per
        ' second is 2.0.
        CalcTimer = (stoptime - starttime) / Freq
    End Function
End Module
