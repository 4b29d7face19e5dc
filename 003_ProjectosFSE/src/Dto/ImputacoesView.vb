Namespace Dto
    ''' <summary>
    ''' One trainer's cost allocation line with its payroll figures. Every figure is stored exactly
    ''' as passed. No total, percentage or hourly rate is computed here, so TotalRefeicao,
    ''' ValorSSCGA, TotalHorasMensais and the other totals agree with their parts only if the caller
    ''' made them agree.
    ''' </summary>
    Public Class ImputacoesView
#Region "Variaveis"
        ''' <summary>
        ''' The only constructor assigns every one of these thirty-two fields, so none keeps its
        ''' type default unless the caller passes that default explicitly.
        ''' </summary>
        Private _Nome As String
        ''' <summary>
        ''' Money, hours and rates are all Double, so sums built from them carry binary rounding.
        ''' For example, 0.1 + 0.2 gives 0.30000000000000004 rather than 0.3, so an equality check
        ''' between a stored total and its recomputed parts can fail for that reason alone.
        ''' </summary>
        Private _TotalRemuneracao As Double
        Private _RemuneracaoHoras As Double
        Private _TotalProjecto As Double
        Private _NumeroHorasProjecto As Double
        ''' <summary>
        ''' The code does not fix the scale of this percentage. Both 0.25 and 25 are stored as
        ''' given, so every caller that writes or reads it has to use the same convention.
        ''' </summary>
        Private _TotalImputacao As Double
        Private _PercentagemImputacao As Double
        Private _NumeroHorasImputacao As Double
        Private _RendimentoHorasImputado As Double
        ''' <summary>
        ''' SubRubrica and Observacoes are free text with no default, so either can be Nothing if
        ''' the caller passes Nothing. Only ClassificacaoEconomica gets an empty-string default.
        ''' </summary>
        Private _SubRubrica As String
        Private _Observacoes As String
        Private _NumeroFolhaVencimentos As String
        Private _TotalAbonos As Double
        ''' <summary>
        ''' IdDocumento, Fk_Formador and FK_MEFF are integer keys with no check, so zero, negative
        ''' or unknown ids are stored as given.
        ''' </summary>
        Private _IdDocumento As Integer
        Private _Fk_Formador As Integer
        ''' <summary>
        ''' NIF is text, so leading zeros and any spacing are kept exactly as passed.
        ''' </summary>
        Private _NIF As String
        Private _ClassificacaoEconomica As String


        ''' <summary>
        ''' VencimentoMensal, TaxaSSCGA and ValorSSCGA are three separate values, so setting the
        ''' salary or the rate later does not update ValorSSCGA.
        ''' </summary>
        Private _VencimentoMensal As Double

        Private _TaxaSSCGA As Double

        Private _ValorSSCGA As Double

        Private _SubDiaRefeicao As Double

        Private _NumDiasRefeicao As Double

        ''' <summary>
        ''' For example, SubDiaRefeicao 5 and NumDiasRefeicao 20 passed with TotalRefeicao 90 leave
        ''' TotalRefeicao at 90, not 100, because nothing multiplies the two here.
        ''' </summary>
        Private _TotalRefeicao As Double

        ''' <summary>
        ''' Weekly hours sit next to monthly ones with no conversion between them, so HorasSemanais
        ''' and TotalHorasMensais can disagree.
        ''' </summary>
        Private _HorasSemanais As Double

        Private _CustoHoraPOPH As Double

        Private _HorasMensaisLectivas As Double
        Private _HorasMensaisNaoLectivas As Double

        ''' <summary>
        ''' With HorasMensaisLectivas 80 and HorasMensaisNaoLectivas 20, TotalHorasMensais still
        ''' returns whatever was passed, say 90, since the sum 100 is never formed here.
        ''' </summary>
        Private _TotalHorasMensais As Double

        Private _TotalValorImputado As Double

        ''' <summary>
        ''' TotalCustoReal, TotalValorImputado and RemanescenteDaCPN are stored independently, so
        ''' this class enforces no relation between real cost, imputed value and remainder.
        ''' </summary>
        Private _TotalCustoReal As Double
        Private _RemanescenteDaCPN As Double

        Private _FK_MEFF As Integer
#End Region

        ''' <summary>
        ''' The payroll properties from here to RemanescenteDaCPN sit outside the Propriedades
        ''' region but follow the same pattern: a plain getter and a setter that stores the value
        ''' unchecked.
        ''' </summary>
        Public Property VencimentoMensal As Double
            Get
                Return _VencimentoMensal
            End Get
            Set(ByVal value As Double)
                ' Setters have no side effects, so raising VencimentoMensal after construction
                ' leaves ValorSSCGA, TotalCustoReal and every other figure unchanged.
                _VencimentoMensal = value
            End Set
        End Property

        Public Property TaxaSSCGA As Double
            Get
                Return _TaxaSSCGA
            End Get
            Set(ByVal value As Double)
                _TaxaSSCGA = value
            End Set
        End Property

        Public Property ValorSSCGA As Double
            Get
                Return _ValorSSCGA
            End Get
            Set(ByVal value As Double)
                _ValorSSCGA = value
            End Set
        End Property

        Public Property SubDiaRefeicao As Double
            Get
                Return _SubDiaRefeicao
            End Get
            Set(ByVal value As Double)
                _SubDiaRefeicao = value
            End Set
        End Property

        ''' <summary>
        ''' Held as a Double, so a fractional number of days is accepted and kept as passed.
        ''' </summary>
        Public Property NumDiasRefeicao As Double
            Get
                Return _NumDiasRefeicao
            End Get
            Set(ByVal value As Double)
                _NumDiasRefeicao = value
            End Set
        End Property

        Public Property TotalRefeicao As Double
            Get
                Return _TotalRefeicao
            End Get
            Set(ByVal value As Double)
                _TotalRefeicao = value
            End Set
        End Property

        Public Property HorasSemanais As Double
            Get
                Return _HorasSemanais
            End Get
            Set(ByVal value As Double)
                _HorasSemanais = value
            End Set
        End Property

        ''' <summary>
        ''' CustoHoraPOPH is not computed from VencimentoMensal or any hour figure here. It holds
        ''' only what the constructor or a later set put in it.
        ''' </summary>
        Public Property CustoHoraPOPH As Double
            Get
                Return _CustoHoraPOPH
            End Get
            Set(ByVal value As Double)
                _CustoHoraPOPH = value
            End Set
        End Property

        Public Property TotalCustoReal As Double
            Get
                Return _TotalCustoReal
            End Get
            Set(ByVal value As Double)
                _TotalCustoReal = value
            End Set
        End Property

        Public Property HorasMensaisLectivas As Double
            Get
                Return _HorasMensaisLectivas
            End Get
            Set(ByVal value As Double)
                _HorasMensaisLectivas = value
            End Set
        End Property

        Public Property HorasMensaisNaoLectivas As Double
            Get
                Return _HorasMensaisNaoLectivas
            End Get
            Set(ByVal value As Double)
                _HorasMensaisNaoLectivas = value
            End Set
        End Property

        Public Property TotalHorasMensais As Double

            Get
                Return _TotalHorasMensais
            End Get
            Set(ByVal value As Double)
                _TotalHorasMensais = value
            End Set
        End Property

        Public Property TotalValorImputado As Double

            Get
                Return _TotalValorImputado
            End Get
            Set(ByVal value As Double)
                _TotalValorImputado = value
            End Set
        End Property
        ''' <summary>
        ''' No sign check is made, so a zero or negative remainder is stored and returned as passed.
        ''' </summary>
        Public Property RemanescenteDaCPN As Double
            Get
                Return _RemanescenteDaCPN
            End Get
            Set(ByVal value As Double)
                _RemanescenteDaCPN = value
            End Set
        End Property
#Region "Propriedades"
        ''' <summary>
        ''' The setter stores what it receives, so assigning Nothing later replaces the empty-string
        ''' default that the constructor gives when the argument is omitted.
        ''' </summary>
        Public Property ClassificacaoEconomica As String
            Get
                Return _ClassificacaoEconomica
            End Get
            Set(ByVal value As String)
                _ClassificacaoEconomica = value
            End Set
        End Property
        ''' <summary>
        ''' Several instances can carry the same IdDocumento, because nothing here enforces
        ''' uniqueness.
        ''' </summary>
        Public Property IdDocumento As Integer


            Get
                Return _IdDocumento
            End Get
            Set(ByVal value As Integer)
                _IdDocumento = value
            End Set
        End Property

        Public Property Fk_Formador As Integer


            Get
                Return _Fk_Formador
            End Get
            Set(ByVal value As Integer)
                _Fk_Formador = value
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

        Public Property TotalRemuneracao As Double
            Get
                Return _TotalRemuneracao
            End Get
            Set(ByVal value As Double)
                _TotalRemuneracao = value
            End Set
        End Property

        Public Property RemuneracaoHoras As Double
            Get
                Return _RemuneracaoHoras
            End Get
            Set(ByVal value As Double)
                _RemuneracaoHoras = value
            End Set
        End Property

        Public Property TotalProjecto As Double


            Get
                Return _TotalProjecto
            End Get
            Set(ByVal value As Double)
                _TotalProjecto = value
            End Set
        End Property

        Public Property NumeroHorasProjecto As Double


            Get
                Return _NumeroHorasProjecto
            End Get
            Set(ByVal value As Double)
                _NumeroHorasProjecto = value
            End Set
        End Property

        Public Property TotalImputacao As Double


            Get
                Return _TotalImputacao
            End Get
            Set(ByVal value As Double)
                _TotalImputacao = value
            End Set
        End Property

        Public Property PercentagemImputacao As Double


            Get
                Return _PercentagemImputacao
            End Get
            Set(ByVal value As Double)
                _PercentagemImputacao = value
            End Set
        End Property

        Public Property NumeroHorasImputacao As Double

            Get
                Return _NumeroHorasImputacao
            End Get
            Set(ByVal value As Double)
                _NumeroHorasImputacao = value
            End Set
        End Property

        ''' <summary>
        ''' Filled from the constructor argument RendimentoHorasImputacao, whose name differs from
        ''' this property's.
        ''' </summary>
        Public Property RendimentoHorasImputado As Double

            Get
                Return _RendimentoHorasImputado
            End Get
            Set(ByVal value As Double)
                _RendimentoHorasImputado = value
            End Set
        End Property

        Public Property SubRubrica As String


            Get
                Return _SubRubrica
            End Get
            Set(ByVal value As String)
                _SubRubrica = value
            End Set
        End Property

        Public Property Observacoes As String

            Get
                Return _Observacoes
            End Get
            Set(ByVal value As String)
                _Observacoes = value
            End Set
        End Property

        ''' <summary>
        ''' The property name is singular, while the field and the constructor argument end in "s".
        ''' Data binding or lookups by name must use NumeroFolhaVencimento.
        ''' </summary>
        Public Property NumeroFolhaVencimento As String

            Get
                ' Both accessors use the plural field _NumeroFolhaVencimentos, so the value read
                ' here is the one the constructor filled from NumeroFolhaVencimentos.
                Return _NumeroFolhaVencimentos
            End Get
            Set(ByVal value As String)
                _NumeroFolhaVencimentos = value
            End Set
        End Property

        Public Property TotalAbonos As Double

            Get
                Return _TotalAbonos
            End Get
            Set(ByVal value As Double)
                _TotalAbonos = value
            End Set
        End Property
        ''' <summary>
        ''' The setter omits ByVal, which is VB's default, so value is passed exactly as in the
        ''' other setters.
        ''' </summary>
        Public Property NIF As String
            Get
                Return _NIF
            End Get
            Set(value As String)
                _NIF = value
            End Set
        End Property
#End Region

        ''' <summary>
        ''' Filled from the constructor argument idMEFF. Nothing here checks the value.
        ''' </summary>
        Public Property FK_MEFF() As Integer
            Get
                Return _FK_MEFF
            End Get
            Set(ByVal value As Integer)
                _FK_MEFF = value
            End Set
        End Property


#Region "Construtor"
        ''' <summary>
        ''' There are thirty-one required positional arguments, twenty-three of them Double, so a
        ''' swapped pair compiles and silently puts a figure in the wrong field. Keep callers in
        ''' this order. The short names map as follows: VencMensal to VencimentoMensal, Taxa and
        ''' Valor to TaxaSSCGA and ValorSSCGA, HLectivas and HNaoLectivas to HorasMensaisLectivas
        ''' and HorasMensaisNaoLectivas, TotalVImputado to TotalValorImputado, TotalCReal to
        ''' TotalCustoReal, and RemanescenteCPN to RemanescenteDaCPN.
        ''' </summary>
        Public Sub New(ByVal Nome As String, ByVal TotalRemuneracao As Double, ByVal RemuneracaoHoras As Double, ByVal TotalProjecto As Double, ByVal NumeroHorasProjecto As Double, ByVal TotalImputacao As Double,
                       ByVal PercentagemImputacao As Double, ByVal NumeroHorasImputacao As Double, ByVal RendimentoHorasImputacao As Double, ByVal SubRubrica As String,
                       ByVal Observacoes As String, ByVal NumeroFolhaVencimentos As String, ByVal TotalAbonos As Double, IdDocumento As Integer, Fk_Formador As Integer, ByVal NIF As String,
                         ByVal VencMensal As Double,
                         ByVal Taxa As Double,
                         ByVal Valor As Double,
                       ByVal SubDiaRefeic As Double,
                       ByVal NumDiasRefeic As Double,
                       ByVal TotalRefeic As Double,
                       ByVal HSemanais As Double,
                       ByVal CustoHPOPH As Double,
                       ByVal HLectivas As Double,
                       ByVal HNaoLectivas As Double,
                       ByVal TotalHMensais As Double,
                       ByVal TotalVImputado As Double,
                       ByVal TotalCReal As Double,
                       ByVal RemanescenteCPN As Double, ByVal idMEFF As Integer, Optional ByVal ClassificacaoEcon As String = "")
            ' When ClassificacaoEcon is omitted, the property holds an empty string rather than
            ' Nothing.
            _ClassificacaoEconomica = ClassificacaoEcon
            ' Parameter names such as Nome and NIF match property names, and inside the
            ' constructor they resolve to the arguments. The fields are written directly, so no
            ' setter runs during construction.
            _Nome = Nome
            _TotalRemuneracao = TotalRemuneracao
            _RemuneracaoHoras = RemuneracaoHoras
            _TotalProjecto = TotalProjecto
            _NumeroHorasProjecto = NumeroHorasProjecto
            _TotalImputacao = TotalImputacao
            _PercentagemImputacao = PercentagemImputacao
            _NumeroHorasImputacao = NumeroHorasImputacao
            _RendimentoHorasImputado = RendimentoHorasImputacao
            _SubRubrica = SubRubrica
            _Observacoes = Observacoes
            _NumeroFolhaVencimentos = NumeroFolhaVencimentos
            _TotalAbonos = TotalAbonos
            ' IdDocumento and Fk_Formador are declared without ByVal, which VB treats as ByVal, so
            ' they are copied like the other arguments.
            _IdDocumento = IdDocumento
            _Fk_Formador = Fk_Formador
            _NIF = NIF
            ' From here the arguments use shortened names, and each is still copied unchanged with
            ' no arithmetic between them. The assignments follow the argument order, which makes a
            ' missing or misplaced line easy to spot when the two lists are compared.
            _VencimentoMensal = VencMensal
            _TaxaSSCGA = Taxa
            _ValorSSCGA = Valor
            _SubDiaRefeicao = SubDiaRefeic
            _NumDiasRefeicao = NumDiasRefeic
            _TotalRefeicao = TotalRefeic
            _HorasSemanais = HSemanais
            _CustoHoraPOPH = CustoHPOPH
            _HorasMensaisLectivas = HLectivas
            _HorasMensaisNaoLectivas = HNaoLectivas
            _TotalHorasMensais = TotalHMensais
            _TotalValorImputado = TotalVImputado
            _TotalCustoReal = TotalCReal
            _RemanescenteDaCPN = RemanescenteCPN
            ' idMEFF is the last required argument because VB requires an optional parameter, here
            ' ClassificacaoEcon, to come after all required ones.
            _FK_MEFF = idMEFF
        End Sub
#End Region
    End Class
End Namespace
