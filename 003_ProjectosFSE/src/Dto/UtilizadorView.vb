' Holds a user's identifier, name and type as three independent properties. Only the parameterless
' constructor exists, so a new instance starts with idUtilizador at 0 and both strings at Nothing
' until the caller sets them.
Namespace Dto
Public Class UtilizadorView

#Region "Variaveis"

    Private _idUtilizador As Integer
    Private _nomeUtilizador As String
    Private _tipoUtilizador As String

#End Region

#Region "Propriedades"

    Public Property idUtilizador As Integer
        Get
            Return _idUtilizador
        End Get
        Set(ByVal value As Integer)
            _idUtilizador = value
        End Set
    End Property

    Public Property nomeUtilizador As String
        Get
            Return _nomeUtilizador
        End Get
        Set(ByVal value As String)
            _nomeUtilizador = value
        End Set
    End Property

    ''' <summary>
    ''' The user type is free text, and no set of allowed values is enforced.
    ''' </summary>
    Public Property tipoUtilizador As String
        Get
            Return _tipoUtilizador
        End Get
        Set(ByVal value As String)
            _tipoUtilizador = value
        End Set
    End Property

#End Region

    Public Sub New()



    End Sub

End Class
End Namespace
