Imports System.Runtime.ExceptionServices
Imports System.Threading
Imports System.Web

Namespace MilaLia.Core.Web

    ''' <summary>
    ''' Runs work on a background thread (with the caller's HttpContext) and then whenDone on the
    ''' caller's (UI) thread, which a timer polls every interval milliseconds. An exception thrown
    ''' by the work is thrown again on the UI thread, and whenDone is not run.
    ''' </summary>
    Public Class ASyncTask

        Private ReadOnly _interval As Integer
        Private _finished As Boolean
        Private _error As Exception
        Private _whenDone As Action

        ''' <param name="interval">Milliseconds between two checks of whether the work has ended.</param>
        ''' <param name="message">A wait text (not shown by this host).</param>
        Public Sub New(interval As Integer, Optional message As String = "", Optional state As Object = Nothing)
            _interval = Math.Max(interval, 1)
        End Sub

        Public Sub Run(work As Action, whenDone As Action)
            Start(work, whenDone)
        End Sub

        Public Sub Run(Of T)(work As Action(Of T), arg As T, whenDone As Action)
            Start(Sub() work(arg), whenDone)
        End Sub

        Private Sub Start(work As Action, whenDone As Action)
            _finished = False
            _error = Nothing
            _whenDone = whenDone
            Dim context As HttpContext = HttpContext.Current
            Dim worker As New Thread(Sub()
                                         HttpContext.Current = context
                                         Try
                                             work()
                                         Catch ex As Exception
                                             _error = ex
                                         End Try
                                         _finished = True
                                     End Sub)
            worker.IsBackground = True
            Dim poll As New Gizmox.WebGUI.Forms.Timer With {.Interval = _interval}
            AddHandler poll.Tick, AddressOf Poll_Tick
            poll.Enabled = True
            worker.Start()
        End Sub

        Private Sub Poll_Tick(sender As Object, e As EventArgs)
            If Not _finished Then Return
            Dim poll = CType(sender, Gizmox.WebGUI.Forms.Timer)
            RemoveHandler poll.Tick, AddressOf Poll_Tick
            poll.Dispose()
            If _error IsNot Nothing Then ExceptionDispatchInfo.Capture(_error).Throw()
            If _whenDone IsNot Nothing Then _whenDone()
        End Sub

    End Class

End Namespace
