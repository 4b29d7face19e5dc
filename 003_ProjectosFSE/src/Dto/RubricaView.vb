' Describes one rubric with its own key, a second key named Pk_RubricaNoProjecto, its designation,
' rubric text and economic classification, two Boolean flags and a year. All values come in
' through the single constructor and are exposed through pass-through properties that do no
' validation.
Namespace Dto
    Public Class RubricaView

#Region "Variaveis"

        Private _Pk_Rubrica As Integer
        Private _Designacao As String
        Private _Rubrica As String
        Private _FSE As Boolean
        ''' <summary>
        ''' Kept apart from _Pk_Rubrica; both are plain integers, and the class does not relate one
        ''' to the other.
        ''' </summary>
        Private _Pk_RubricaNoProjecto As Integer
        Private _Uso As Boolean
        Private _ClassificacaoEconomica As String

#End Region


#Region "Propriedades"

        Public Property ClassificacaoEconomica() As String
            Get
                Return _ClassificacaoEconomica
            End Get
            Set(ByVal value As String)
                _ClassificacaoEconomica = value
            End Set
        End Property

        Public Property Pk_RubricaNoProjecto() As Integer
            Get
                Return _Pk_RubricaNoProjecto
            End Get
            Set(ByVal value As Integer)
                _Pk_RubricaNoProjecto = value
            End Set
        End Property

        Public Property Pk_Rubrica() As Integer
            Get
                Return _Pk_Rubrica
            End Get
            Set(ByVal value As Integer)
                _Pk_Rubrica = value
            End Set
        End Property

        Public Property Designacao() As String
            Get
                Return _Designacao
            End Get
            Set(ByVal value As String)
                _Designacao = value
            End Set
        End Property

        Public Property Rubrica() As String
            Get
                Return _Rubrica
            End Get
            Set(ByVal value As String)
                _Rubrica = value
            End Set
        End Property

        Public Property FSE() As Boolean
            Get
                Return _FSE
            End Get
            Set(ByVal value As Boolean)
                _FSE = value
            End Set
        End Property
        Public Property Uso() As Boolean
            Get
                Return _Uso
            End Get
            Set(ByVal value As Boolean)
                _Uso = value
            End Set
        End Property
        ''' <summary>
        ''' Unlike the other values, the year is a public auto-property named _ano with no private
        ''' field in the Variaveis region, and the constructor writes it directly.
        ''' </summary>
        Public Property _ano As Integer

#End Region


#Region "Construtor"

        ''' <summary>
        ''' The first two parameters are both Integer, so passing Pk_RubricaNoProjecto before
        ''' Pk_Rubrica compiles and swaps the two keys. The parameter Usa fills _Uso, ClassifEco
        ''' fills _ClassificacaoEconomica and ano fills _ano.
        ''' </summary>
        Public Sub New(ByVal Pk_Rubrica As Integer, ByVal Pk_RubricaNoProjecto As Integer, ByVal Designacao As String, ByVal Rubrica As String, ByVal FSE As Boolean, ByVal Usa As Boolean, ByVal ClassifEco As String, ByVal ano As Integer)
            _ano = ano

            _Pk_Rubrica = Pk_Rubrica
            _Uso = Usa
            _Designacao = Designacao
            _Rubrica = Rubrica
            _FSE = FSE
            _Pk_RubricaNoProjecto = Pk_RubricaNoProjecto
            _ClassificacaoEconomica = ClassifEco
        End Sub

#End Region

    End Class
End Namespace
