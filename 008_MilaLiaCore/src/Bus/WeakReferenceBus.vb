Namespace MilaLia.Core.Bus

    ''' <summary>
    ''' The process-wide message bus. Handlers are held by weak reference, so a disposed form that
    ''' is no longer referenced drops out. Publish is synchronous: the handlers registered for the
    ''' message type whose Identity equals the message's Source react in the order they registered,
    ''' before Publish returns.
    ''' </summary>
    Public Class WeakReferenceBus

        Private Class Registration
            Public MessageType As Type
            Public Handler As WeakReference
        End Class

        Private Shared ReadOnly _instance As New WeakReferenceBus()
        Private ReadOnly _registrations As New List(Of Registration)

        Public Shared ReadOnly Property Instance As WeakReferenceBus
            Get
                Return _instance
            End Get
        End Property

        Public Sub Register(Of T As MessageBase)(handler As IHandle(Of T))
            SyncLock _registrations
                _registrations.RemoveAll(Function(r) Not r.Handler.IsAlive)
                If _registrations.Any(Function(r) r.MessageType Is GetType(T) AndAlso r.Handler.Target Is handler) Then Return
                _registrations.Add(New Registration With {.MessageType = GetType(T), .Handler = New WeakReference(handler)})
            End SyncLock
        End Sub

        Public Sub Publish(Of T As MessageBase)(message As T)
            Dim handlers As New List(Of IHandle(Of T))
            SyncLock _registrations
                _registrations.RemoveAll(Function(r) Not r.Handler.IsAlive)
                For Each r In _registrations
                    If r.MessageType IsNot GetType(T) Then Continue For
                    Dim h = TryCast(r.Handler.Target, IHandle(Of T))
                    If h IsNot Nothing Then handlers.Add(h)
                Next
            End SyncLock
            For Each h In handlers
                If h.Identity = message.Source AndAlso Not IsDisposed(h) Then h.React(message)
            Next
        End Sub

        ''' <summary>Drops every handler whose Identity is the given one.</summary>
        Public Sub ClearFor(identity As String)
            SyncLock _registrations
                _registrations.RemoveAll(Function(r) Not r.Handler.IsAlive OrElse IdentityOf(r) = identity)
            End SyncLock
        End Sub

        ''' <summary>A disposed control drops out before it is collected (WinForms may still hold it, as through a tool tip);
        ''' an earlier handler of the same message may have disposed it.</summary>
        Private Shared Function IsDisposed(h As Object) As Boolean
            Return TypeOf h Is System.Windows.Forms.Control AndAlso DirectCast(h, System.Windows.Forms.Control).IsDisposed
        End Function

        Private Shared Function IdentityOf(r As Registration) As String
            Dim h As Object = r.Handler.Target
            If h Is Nothing Then Return Nothing
            Return CStr(GetType(IHandle(Of )).MakeGenericType(r.MessageType).GetProperty("Identity").GetValue(h))
        End Function

    End Class

End Namespace
