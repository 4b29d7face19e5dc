' Holds one user's data together with the profile assigned to it, as seven plain values with no
' behaviour beyond get and set. The constructor is the only way to create an instance, so every
' value must be supplied up front. After that, the properties let each value be replaced on its
' own, and none of them checks for empty, Nothing or zero input.
Namespace Dto
    Public Class DadosUtilizadorView

#Region "Variaveis"
        Private _Pk_Utilizador As Integer
        Private _NomeUtilizador As String
        Private _Login As String
        Private _Password As String
        Private _Email As String
        Private _Pk_Perfil As Integer
        Private _Perfil As String

#End Region
        ''' <summary>
        ''' The profile name and the profile key are kept as two separate values, and nothing here
        ''' keeps them consistent, so setting one does not update the other.
        ''' </summary>
        Public Property Perfil() As String
            Get
                Return _Perfil
            End Get
            Set(ByVal value As String)
                _Perfil = value
            End Set
        End Property
        Public Property Pk_Perfil() As Integer
            Get
                Return _Pk_Perfil
            End Get
            Set(ByVal value As Integer)
                _Pk_Perfil = value
            End Set
        End Property
#Region "Propriedades"

        Public Property Pk_Utilizador() As Integer
            Get
                Return _Pk_Utilizador
            End Get
            Set(ByVal value As Integer)
                _Pk_Utilizador = value
            End Set
        End Property

        Public Property NomeUtilizador() As String
            Get
                Return _NomeUtilizador
            End Get
            Set(ByVal value As String)
                _NomeUtilizador = value
            End Set
        End Property

        Public Property Login() As String
            Get
                Return _Login
            End Get
            Set(ByVal value As String)
                _Login = value
            End Set
        End Property

        Public Property Password() As String
            Get
                Return _Password
            End Get
            Set(ByVal value As String)
                _Password = value
            End Set
        End Property

        Public Property Email() As String
            Get
                Return _Email
            End Get
            Set(ByVal value As String)
                _Email = value
            End Set
        End Property
#End Region

#Region "Construtor"
        ''' <summary>
        ''' Arguments are positional, and four String parameters follow each other (NomeUtilizador,
        ''' Login, Password, Email). Swapping two of them still compiles and stores the values in
        ''' the wrong properties.
        ''' </summary>
        Public Sub New(ByVal Pk_Utilizador As Integer, ByVal NomeUtilizador As String, ByVal Login As String, ByVal Password As String, ByVal Email As String, ByVal Pk_Perfil As Integer, ByVal Perfil As String)
            _Perfil = Perfil
            _Pk_Utilizador = Pk_Utilizador
            _NomeUtilizador = NomeUtilizador
            _Login = Login
            _Password = Password
            _Email = Email
            _Pk_Perfil = Pk_Perfil
        End Sub
#End Region

    End Class

End Namespace
