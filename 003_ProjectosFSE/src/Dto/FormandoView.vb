Namespace Dto
    ''' <summary>
    ''' Trainee data as a flat set of fields. There is no parameterless constructor, so every
    ''' instance needs all twenty values, and none of them is checked.
    ''' </summary>
    Public Class FormandoView

#Region "Variaveis"

        ''' <summary>
        ''' Each of the twenty fields backs one public property of the same name and is written by
        ''' the constructor. A new field therefore needs a property, a constructor argument and an
        ''' assignment, or it keeps its type default of 0, False or Nothing.
        ''' </summary>
        Private _idFormando As Integer
        ''' <summary>
        ''' Processo is held apart from idFormando. MapToDal reads only idFormando, so Processo
        ''' stays on this view whatever its value.
        ''' </summary>
        Private _Processo As Integer
        ''' <summary>
        ''' Text fields accept Nothing as well as an empty string, and no default is substituted
        ''' here, so code that reads Nome, Turma, Morada or the other text properties has to handle
        ''' both.
        ''' </summary>
        Private _Nome As String
        Private _Turma As String
        ''' <summary>
        ''' NumeroCurso and NumeroAccao are plain integers with no range check, so zero and negative
        ''' values are stored like any other.
        ''' </summary>
        Private _NumeroCurso As Integer
        Private _NumeroAccao As Integer
        ''' <summary>
        ''' The type code and the document number are stored independently, so nothing here ties the
        ''' number's format to the kind of document.
        ''' </summary>
        Private _TipoDocIdentificacao As Integer
        Private _NumeroDocIdentificacao As String
        Private _DataNascimento As String
        Private _Sexo As String
        ''' <summary>
        ''' Nacionalidade, EscalaoRendimento, Habilitacoes, SituacaoEmprego and SituacaoFormando
        ''' have no lookup or enumeration in this class. Any integer, including one with no meaning
        ''' attached, is stored and returned unchanged.
        ''' </summary>
        Private _Nacionalidade As Integer
        Private _EscalaoRendimento As Integer
        ''' <summary>
        ''' AbrangidoASE and Financiado are independent flags, so setting one never changes the
        ''' other.
        ''' </summary>
        Private _AbrangidoASE As Boolean
        Private _Morada As String
        ''' <summary>
        ''' CodigoPostal and Telefone are text, so leading zeros, spaces and separators survive
        ''' exactly as passed, which an integer field would lose.
        ''' </summary>
        Private _CodigoPostal As String
        Private _Telefone As String
        Private _Habilitacoes As Integer
        Private _SituacaoEmprego As Integer
        Private _SituacaoFormando As Integer
        Private _Financiado As Boolean

#End Region

#Region "Propriedades"

        ''' <summary>
        ''' MapToDal reads this property at call time, so changing idFormando after construction
        ''' changes which record the next MapToDal call builds.
        ''' </summary>
        Public Property idFormando As Integer
            Get
                Return _idFormando
            End Get
            Set(ByVal value As Integer)
                ' Setters store the value with no checks or side effects, so any property can be
                ' overwritten after construction without touching the others.
                _idFormando = value
            End Set
        End Property

        Public Property Processo As Integer


            Get
                Return _Processo
            End Get
            Set(ByVal value As Integer)
                _Processo = value
            End Set
        End Property

        Public Property Nome As String
            Get
                Return _Nome
            End Get
            Set(ByVal value As String)
                _Nome = value
            End Set
        End Property

        Public Property Turma As String


            Get
                Return _Turma
            End Get
            Set(ByVal value As String)
                _Turma = value
            End Set
        End Property

        Public Property NumeroCurso As Integer


            Get
                Return _NumeroCurso
            End Get
            Set(ByVal value As Integer)
                _NumeroCurso = value
            End Set
        End Property

        Public Property NumeroAccao As Integer


            Get
                Return _NumeroAccao
            End Get
            Set(ByVal value As Integer)
                _NumeroAccao = value
            End Set
        End Property

        Public Property TipoDocIdentificacao As Integer


            Get
                Return _TipoDocIdentificacao
            End Get
            Set(ByVal value As Integer)
                _TipoDocIdentificacao = value
            End Set
        End Property

        Public Property NumeroDocIdentificacao As String

            Get
                Return _NumeroDocIdentificacao
            End Get
            Set(ByVal value As String)
                _NumeroDocIdentificacao = value
            End Set
        End Property

        ''' <summary>
        ''' The birth date is kept as text. Nothing here parses it, so sorting or comparing it as a
        ''' date is left to the caller.
        ''' </summary>
        Public Property DataNascimento As String

            Get
                Return _DataNascimento
            End Get
            Set(ByVal value As String)
                _DataNascimento = value
            End Set
        End Property

        Public Property Sexo As String


            Get
                Return _Sexo
            End Get
            Set(ByVal value As String)
                _Sexo = value
            End Set
        End Property

        Public Property Nacionalidade As Integer


            Get
                Return _Nacionalidade
            End Get
            Set(ByVal value As Integer)
                _Nacionalidade = value
            End Set
        End Property

        Public Property EscalaoRendimento As Integer


            Get
                Return _EscalaoRendimento
            End Get
            Set(ByVal value As Integer)
                _EscalaoRendimento = value
            End Set
        End Property

        Public Property AbrangidoASE As Boolean


            Get
                Return _AbrangidoASE
            End Get
            Set(ByVal value As Boolean)
                _AbrangidoASE = value
            End Set
        End Property

        Public Property Morada As String


            Get
                Return _Morada
            End Get
            Set(ByVal value As String)
                _Morada = value
            End Set
        End Property

        Public Property CodigoPostal As String

            Get
                Return _CodigoPostal
            End Get
            Set(ByVal value As String)
                _CodigoPostal = value
            End Set
        End Property

        Public Property Telefone As String
            Get
                Return _Telefone
            End Get
            Set(ByVal value As String)

                _Telefone = value
            End Set
        End Property

        Public Property Habilitacoes As Integer


            Get
                Return _Habilitacoes
            End Get
            Set(ByVal value As Integer)
                _Habilitacoes = value
            End Set
        End Property

        Public Property SituacaoEmprego As Integer

            Get
                Return _SituacaoEmprego
            End Get
            Set(ByVal value As Integer)
                _SituacaoEmprego = value
            End Set
        End Property

        Public Property SituacaoFormando As Integer

            Get
                Return _SituacaoFormando
            End Get
            Set(ByVal value As Integer)
                _SituacaoFormando = value
            End Set
        End Property

        ''' <summary>
        ''' Data binding and lookups by name must use Financiado, not the constructor's argument
        ''' name Financiamento.
        ''' </summary>
        Public Property Financiado As Boolean
            Get
                Return _Financiado
            End Get
            Set(ByVal value As Boolean)
                _Financiado = value
            End Set
        End Property

#End Region

#Region "Metodos"

        ''' <summary>
        ''' Builds the data-layer record from idFormando alone. None of the other properties are
        ''' passed to it, so values changed on this view do not reach the record through this call.
        ''' </summary>
        Public Function MapToDal() As DAL.Formando

            ' Each call creates a new DAL.Formando, so two calls return two distinct objects even
            ' when idFormando has not changed.
            Return New DAL.Formando(Me.idFormando)

        End Function

#End Region

#Region "Construtor"

        ''' <summary>
        ''' The argument order does not follow the field order. Telefone comes after
        ''' SituacaoFormando rather than after CodigoPostal, and the last flag arrives as
        ''' Financiamento but is stored in Financiado. Adjacent integers can be swapped without a
        ''' compile error, so keep callers in this order. This applies to NumeroCurso, NumeroAccao
        ''' and TipodocIdentificacao, and to Habilitacoes, SituacaoEmprego and SituacaoFormando.
        ''' </summary>
        Public Sub New(ByVal IdFormando As Integer, ByVal Processo As Integer, ByVal Nome As String, ByVal Turma As String,
                       ByVal NumeroCurso As Integer, ByVal NumeroAccao As Integer, ByVal TipodocIdentificacao As Integer,
                       ByVal NumeroDocIdentificacao As String, ByVal DataNascimento As String, ByVal Sexo As String,
                       ByVal Nacionalidade As Integer, ByVal EscalaoRendimento As Integer, ByVal AbrangidoASE As Boolean, ByVal Morada As String, ByVal CodigoPostal As String,
                       ByVal Habilitacoes As Integer, ByVal SituacaoEmprego As Integer, ByVal SituacaoFormando As Integer, ByVal Telefone As String, ByVal Financiamento As Boolean)
            ' Each parameter shares its name with a property, and VB name lookup ignores case and
            ' prefers the innermost scope, so IdFormando here is the argument, not the idFormando
            ' property. Writing the underscore fields directly keeps the left side unambiguous and
            ' skips the setters, which would store the same value anyway.
            _idFormando = IdFormando
            _Processo = Processo
            _Nome = Nome
            _Turma = Turma
            _NumeroCurso = NumeroCurso
            _NumeroAccao = NumeroAccao
            _TipoDocIdentificacao = TipodocIdentificacao
            _NumeroDocIdentificacao = NumeroDocIdentificacao
            _DataNascimento = DataNascimento
            _Sexo = Sexo
            _Nacionalidade = Nacionalidade
            _EscalaoRendimento = EscalaoRendimento
            _AbrangidoASE = AbrangidoASE
            _Morada = Morada
            _CodigoPostal = CodigoPostal
            _Telefone = Telefone
            ' Each field is paired with the argument of the same name, so any mix-up among these
            ' three adjacent integers comes from the order in which the caller passes them.
            _Habilitacoes = Habilitacoes
            _SituacaoEmprego = SituacaoEmprego
            _SituacaoFormando = SituacaoFormando
            _Telefone = Telefone
            ' After this line every field holds exactly the argument passed, so a string argument
            ' given as Nothing leaves its property returning Nothing.
            _Financiado = Financiamento
        End Sub

#End Region
    End Class
End Namespace
