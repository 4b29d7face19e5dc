' Describes one received amount as an identifier, a date, a description and a value. The date and
' the value are held as strings, so this class does no date or number parsing or formatting.
Namespace Dto
    Public Class MontanteRecebidoView

#Region "Variaveis"

        Private _idMontanteRecebido As Integer
        Private _data As String
        Private _descricao As String
        Private _valor As String
#End Region

#Region "Propriedades"


        Public Property idMontanteRecebido As Integer
            Get
                Return _idMontanteRecebido
            End Get
            Set(ByVal value As Integer)
                _idMontanteRecebido = value
            End Set
        End Property

        Public Property data As String
            Get
                Return _data
            End Get
            Set(ByVal value As String)
                _data = value
            End Set
        End Property

        Public Property descricao As String
            Get
                Return _descricao
            End Get
            Set(ByVal value As String)
                _descricao = value
            End Set
        End Property

        Public Property valor As String
            Get
                Return _valor
            End Get
            Set(ByVal value As String)
                _valor = value
            End Set
        End Property
#End Region

#Region "Construtor"
        ''' <summary>
        ''' Stores the four values as given, with no checks on empty or Nothing text.
        ''' </summary>
        Public Sub New(ByVal id As Integer, ByVal data As String, ByVal descricao As String, ByVal valor As String)

            _idMontanteRecebido = id
            _data = data
            _descricao = descricao
            _valor = valor
        End Sub

        ''' <summary>
        ''' Leaves the id at 0 and every string at Nothing, so a caller using this constructor must
        ''' fill the properties afterwards.
        ''' </summary>
        Public Sub New()

        End Sub
#End Region

    End Class


End Namespace
