#Region " Imports "


#End Region

''' <summary>
''' Timing uses DateTime.Now, so results follow wall-clock changes such as daylight-saving
''' shifts and are limited to the system clock's resolution.
''' </summary>
Public Class StopWatch

#Region " Data Members "

    'The time that the Start method was called
    Private startTime As System.DateTime

    'The time that the Stop method was called
    Private stopTime As System.DateTime

    'Indicates that the stopwatch is running
    Private running As Boolean = False

#End Region

#Region " Functions "

    Public Sub Start()
        startTime = DateTime.Now
        running = True
    End Sub

    Public Sub Finish()
        stopTime = DateTime.Now
        running = False
    End Sub

    Public Function GetElapsedTime() As Double

        'Now, subtract time upon creation 
        'from the time that the stopwatch was stopped
        'to get the elapsed time
        Dim objSpan As TimeSpan

        ' While running, elapsed time runs to the current moment, and after Finish it is
        ' frozen. Calling Start again resets the start time.
        If running Then
            objSpan = DateTime.Now.Subtract(startTime)
        Else
            objSpan = stopTime.Subtract(startTime)
        End If

        'Finally, get the value of the structure in milliseconds
        Return objSpan.TotalMilliseconds

    End Function

    Public Function GetElapsedTimeSecs() As Double

        'Now, subtract time upon creation 
        'from the time that the stopwatch was stopped
        'to get the elapsed time
        Dim objSpan As TimeSpan

        If running Then
            objSpan = DateTime.Now.Subtract(startTime)
        Else
            objSpan = stopTime.Subtract(startTime)
        End If

        'Finally, get the value of the structure in seconds
        Return objSpan.TotalSeconds

    End Function

#End Region


End Class
