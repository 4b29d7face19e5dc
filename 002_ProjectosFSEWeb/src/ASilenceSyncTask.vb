' Runs a delegate on a background thread and later hands its result to a follow-up action from a
' WebGUI timer tick. Each Run overload resets the shared fields taskFinished, result and followUp,
' starts a worker thread, and creates a timer whose Tick handler RunAfter polls the finished flag.
' When the flag is set, RunAfter detaches and disposes that timer and invokes the follow-up with
' the stored result. One instance holds one set of these fields, so a second Run before the first
' completes replaces the result and follow-up that any pending timer will read.
Imports Gizmox.WebGUI.Forms

Public Class ASilenceSyncTask
    Public Delegate Function Funct(ByVal args As Object) As Object
    Public Delegate Function FunctNoParams() As Object
    ''' <summary>
    ''' Bundles the delegate with its argument so both travel through the single Object parameter
    ''' that Thread.Start accepts.
    ''' </summary>
    Private Structure TaskArgs
        Public Property LongRunnigTask As Funct
        Private _Params As Object

        Public Property Params() As Object
            Get
                Return _Params
            End Get
            Set(value As Object)
                _Params = value
            End Set
        End Property

    End Structure


    Private taskFinished As Boolean
    Private result As Object
    Private followUp As Action(Of Object)

    Sub Run(ByVal longRunningTask As Funct, ByVal args As Object, ByVal followUpAction As Action(Of Object))
        taskFinished = False
        result = Nothing
        followUp = followUpAction

        ' The lambda unboxes the Object passed to Start back into TaskArgs.
        Dim workerThread = New Threading.Thread(Sub(a) RunLongTask(CType(a, TaskArgs)))
        Dim pollTimer = New Gizmox.WebGUI.Forms.Timer()
        ' The interval is in milliseconds, so the follow-up fires on the first tick after
        ' completion, up to about five seconds after the task ends.
        pollTimer.Interval = 5000
        pollTimer.Enabled = True
        workerThread.Start(New TaskArgs() With {.LongRunnigTask = longRunningTask, .Params = args})
        ' The handler is attached after Start. RunAfter acts only on ticks and checks the flag, so
        ' a task that ends before this line is still picked up on the next tick.
        AddHandler pollTimer.Tick, AddressOf RunAfter
    End Sub
    Private Sub RunLongTask(ByVal taskArgs As TaskArgs)
        ' If the task throws, the result is Nothing and the follow-up still runs.
        Try
            result = taskArgs.LongRunnigTask(taskArgs.Params)
        Catch ex As Exception
            result = Nothing
        End Try
        ' The flag is set only after result is written, so the flag is never True before the
        ' result has been assigned.
        taskFinished = True
    End Sub
    Sub Run(ByVal longRunningTask As FunctNoParams, ByVal followUpAction As Action(Of Object))
        taskFinished = False
        result = Nothing
        followUp = followUpAction

        Dim workerThread = New Threading.Thread(Sub(a) RunLongTaskWithouParams(CType(a, FunctNoParams)))
        Dim pollTimer = New Gizmox.WebGUI.Forms.Timer()
        pollTimer.Interval = 5000
        pollTimer.Enabled = True
        workerThread.Start(longRunningTask)
        AddHandler pollTimer.Tick, AddressOf RunAfter
    End Sub
    ''' <summary>
    ''' Same as RunLongTask for a parameterless delegate: an exception yields Nothing and still
    ''' marks the task finished.
    ''' </summary>
    Private Sub RunLongTaskWithouParams(ByVal task As FunctNoParams)
        Try
            result = task()
        Catch ex As Exception
            result = Nothing
        End Try
        taskFinished = True
    End Sub
    Private Sub RunAfter(ByVal sender As Object, ByVal e As EventArgs)
        If taskFinished = True Then
            ' Removing the handler and disposing the timer stops further ticks, so the follow-up
            ' runs once per Run call.
            RemoveHandler CType(sender, Timer).Tick, AddressOf RunAfter
            CType(sender, Timer).Dispose()
            If Not followUp Is Nothing Then
                followUp.Invoke(result)
            End If
        End If
    End Sub
End Class
