Namespace MilaLia.Core.Bus

    ''' <summary>
    ''' A message of the bus. Source is the identity (the session id) of the sender: only handlers
    ''' with that identity receive it.
    ''' </summary>
    Public MustInherit Class MessageBase

        Private ReadOnly _calledBy As New HashSet(Of String)

        Public Sub New(source As String)
            Me.Source = source
        End Sub

        Public ReadOnly Property Source As String

        ''' <summary>
        ''' True when a handler with this identity has already taken the message; the first call for
        ''' an identity records it and returns False.
        ''' </summary>
        Public Function AlreadyCalledBy(identity As String) As Boolean
            SyncLock _calledBy
                Return Not _calledBy.Add(identity)
            End SyncLock
        End Function

    End Class

End Namespace
