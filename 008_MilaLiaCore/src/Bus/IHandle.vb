Namespace MilaLia.Core.Bus

    ''' <summary>A receiver of messages of type T, for one identity (its session id).</summary>
    Public Interface IHandle(Of T)

        ReadOnly Property Identity As String

        Sub React(message As T)

    End Interface

End Namespace
