' Carries the cost figures for one trainer document: monthly pay, social-security rate and amount,
' meal allowance, weekly and monthly hours, cost per hour, and the shares charged to the project
' and application. It also holds document, trainer and payroll identifiers. One constructor takes
' every value positionally: 28 required arguments plus an optional economic classification. Each
' value is stored exactly as given. No property is computed from another and no range is checked,
' so the totals agree with their parts only when the caller computed them that way. The fields are
' declared in two blocks, each followed by its properties.
Namespace Dto
Public Class DocumentoFormadorEventualView

    Private _VencimentoMensal As Double
    ''' <summary>
    ''' The rate and the resulting amount are kept apart. The class never multiplies TaxaSSCGA by
    ''' VencimentoMensal to produce ValorSSCGA, so the two can disagree if only one is updated.
    ''' </summary>
    Private _TaxaSSCGA As Double
    Private _ValorSSCGA As Double
    Private _SubDiaRefeicao As Double
    ''' <summary>
    ''' Declared as Double, so fractional day counts are accepted. It is filled from the constructor
    ''' argument NumDiasUteisRefeicao.
    ''' </summary>
    Private _NumDiasRefeicao As Double
    ''' <summary>
    ''' Not derived from SubDiaRefeicao and NumDiasRefeicao. With 22 days at 5.00 the total is
    ''' 110.00 only if the caller passes 110.00; any other number passed is kept unchanged.
    ''' </summary>
    Private _TotalRefeicao As Double
    Private _HorasSemanais As Double
    Private _CustoHoraPOPH As Double
    Private _HorasMensaisLectivas As Double
    Private _HorasMensaisNaoLectivas As Double
    ''' <summary>
    ''' Independent of HorasMensaisLectivas and HorasMensaisNaoLectivas. For 80 and 20 the value is
    ''' 100 only when the caller sets it so.
    ''' </summary>
    Private _TotalHorasMensais As Double
    ''' <summary>
    ''' One of two imputation totals, alongside TotalImputacao in the second block. Each is set by
    ''' its own constructor argument, and they are not linked.
    ''' </summary>
    Private _TotalImputadoACandidatura As Double

    Public Property VencimentoMensal As Double
        Get
            Return _VencimentoMensal
        End Get
        Set(value As Double)
            _VencimentoMensal = value
        End Set
    End Property

    Public Property TaxaSSCGA As Double
        Get
            Return _TaxaSSCGA
        End Get
        Set(value As Double)
            _TaxaSSCGA = value
        End Set
    End Property

    Public Property ValorSSCGA As Double
        Get
            Return _ValorSSCGA
        End Get
        Set(value As Double)
            _ValorSSCGA = value
        End Set
    End Property

    Public Property SubDiaRefeicao As Double
        Get
            Return _SubDiaRefeicao
        End Get
        Set(value As Double)
            _SubDiaRefeicao = value
        End Set
    End Property

    Public Property NumDiasRefeicao As Double
        Get
            Return _NumDiasRefeicao
        End Get
        Set(value As Double)
            _NumDiasRefeicao = value
        End Set
    End Property

    Public Property TotalRefeicao As Double
        Get
            Return _TotalRefeicao
        End Get
        Set(value As Double)
            _TotalRefeicao = value
        End Set
    End Property

    Public Property HorasSemanais As Double
        Get
            Return _HorasSemanais
        End Get
        Set(value As Double)
            _HorasSemanais = value
        End Set
    End Property

    Public Property CustoHoraPOPH As Double
        Get
            Return _CustoHoraPOPH
        End Get
        Set(value As Double)
            _CustoHoraPOPH = value
        End Set
    End Property

    Public Property HorasMensaisLectivas As Double
        Get
            Return _HorasMensaisLectivas
        End Get
        Set(value As Double)
            _HorasMensaisLectivas = value
        End Set
    End Property

    Public Property HorasMensaisNaoLectivas As Double
        Get
            Return _HorasMensaisNaoLectivas
        End Get
        Set(value As Double)
            _HorasMensaisNaoLectivas = value
        End Set
    End Property

    Public Property TotalHorasMensais As Double
        Get
            Return _TotalHorasMensais
        End Get
        Set(value As Double)
            _TotalHorasMensais = value
        End Set
    End Property

    Public Property TotalImputadoACandidatura As Double
        Get
            Return _TotalImputadoACandidatura
        End Get
        Set(value As Double)
            _TotalImputadoACandidatura = value
        End Set
    End Property

    ''' <summary>
    ''' Filled from the only optional constructor argument. When that argument is omitted, it is
    ''' stored as an empty string.
    ''' </summary>
    Private _ClassificacaoEconomica As String
    Private _IdDocumento As Integer
    Private _Fk_Formador As Integer
    Private _Nome As String
    Private _TotalRemuneracao As Double
    Private _RemuneracaoHoras As Double
    Private _TotalProjecto As Double
    Private _NumeroHorasProjecto As Double
    Private _TotalImputacao As Double
    ''' <summary>
    ''' Stored without a range check. Whether it holds a fraction or a whole-number percent depends
    ''' on the caller.
    ''' </summary>
    Private _PercentagemImputacao As Double
    ''' <summary>
    ''' Not computed from NumeroHorasProjecto and PercentagemImputacao. For 100 project hours at 40
    ''' percent, 40 hours appears here only if passed in.
    ''' </summary>
    Private _NumeroHorasImputacao As Double
    ''' <summary>
    ''' Assigned from the constructor argument RendimentoHorasImputacao, whose ending differs from
    ''' the field's.
    ''' </summary>
    Private _RendimentoHorasImputado As Double
    Private _SubRubrica As String
    Private _Observacoes As String
    ''' <summary>
    ''' Backs the property NumeroFolhaVencimento, which has the singular name. Callers and bindings
    ''' must use the property name.
    ''' </summary>
    Private _NumeroFolhaVencimentos As String
    Private _TotalAbonos As Double
    ''' <summary>
    ''' Filled from the constructor argument NIFFormador.
    ''' </summary>
    Private _NIF As String

    Public Property ClassificacaoEconomica As String
        Get
            Return _ClassificacaoEconomica
        End Get

        Set(value As String)
            _ClassificacaoEconomica = value
        End Set
    End Property

    Public Property IdDocumento As Integer
        Get
            Return _IdDocumento
        End Get
        Set(value As Integer)
            _IdDocumento = value
        End Set
    End Property

    Public Property Fk_Formador As Integer
        Get
            Return _Fk_Formador
        End Get
        Set(value As Integer)
            _Fk_Formador = value
        End Set
    End Property

    Public Property Nome As String
        Get
            Return _Nome
        End Get
        Set(value As String)
            _Nome = value
        End Set
    End Property

    Public Property TotalRemuneracao As Double
        Get
            Return _TotalRemuneracao
        End Get
        Set(value As Double)
            _TotalRemuneracao = value
        End Set
    End Property

    Public Property RemuneracaoHoras As Double
        Get
            Return _RemuneracaoHoras
        End Get
        Set(value As Double)
            _RemuneracaoHoras = value
        End Set
    End Property

    Public Property TotalProjecto As Double
        Get
            Return _TotalProjecto
        End Get
        Set(value As Double)
            _TotalProjecto = value
        End Set
    End Property

    Public Property NumeroHorasProjecto As Double
        Get
            Return _NumeroHorasProjecto
        End Get
        Set(value As Double)
            _NumeroHorasProjecto = value
        End Set
    End Property

    Public Property TotalImputacao As Double
        Get
            Return _TotalImputacao
        End Get
        Set(value As Double)
            _TotalImputacao = value
        End Set
    End Property

    Public Property PercentagemImputacao As Double
        Get
            Return _PercentagemImputacao
        End Get
        Set(value As Double)
            _PercentagemImputacao = value
        End Set
    End Property

    Public Property NumeroHorasImputacao As Double
        Get
            Return _NumeroHorasImputacao
        End Get
        Set(value As Double)
            _NumeroHorasImputacao = value
        End Set
    End Property

    Public Property RendimentoHorasImputado As Double
        Get
            Return _RendimentoHorasImputado
        End Get
        Set(value As Double)
            _RendimentoHorasImputado = value
        End Set
    End Property

    Public Property SubRubrica As String
        Get
            Return _SubRubrica
        End Get
        Set(value As String)
            _SubRubrica = value
        End Set
    End Property

    Public Property Observacoes As String
        Get
            Return _Observacoes
        End Get
        Set(value As String)
            _Observacoes = value
        End Set
    End Property

    ''' <summary>
    ''' The property name drops the final s of its backing field, so data binding must use this
    ''' spelling.
    ''' </summary>
    Public Property NumeroFolhaVencimento As String
        Get
            Return _NumeroFolhaVencimentos
        End Get
        Set(value As String)
            _NumeroFolhaVencimentos = value
        End Set
    End Property

    Public Property TotalAbonos As Double
        Get
            Return _TotalAbonos
        End Get
        Set(value As Double)
            _TotalAbonos = value
        End Set
    End Property

    Public Property NIF As String
        Get
            Return _NIF
        End Get
        Set(value As String)
            _NIF = value
        End Set
    End Property

    ''' <summary>
    ''' Sub New with no modifier is Public in a VB class. The argument order does not follow the
    ''' field order: Nome is first, and IdDocumento, Fk_Formador and NIFFormador sit in the middle.
    ''' Long runs of Double arguments are adjacent, so two swapped values compile and end up
    ''' silently in the wrong properties. Named arguments keep the mapping explicit.
    ''' </summary>
    Sub New(Nome As String, TotalRemuneracao As Double, RemuneracaoHoras As Double, TotalProjecto As Double,
            NumeroHorasProjecto As Double, TotalImputacao As Double, PercentagemImputacao As Double, NumeroHorasImputacao As Double,
            RendimentoHorasImputacao As Double, SubRubrica As String, Observacoes As String, NumeroFolhaVencimentos As String,
            TotalAbonos As Double, IdDocumento As Integer, Fk_Formador As Integer, NIFFormador As String, VencimentoMensal As Double,
            TaxaSSCGA As Double, ValorSSCGA As Double, SubDiaRefeicao As Double, NumDiasUteisRefeicao As Double,
            TotalRefeicao As Double, HorasSemanais As Double,
            CustoHoraPOPH As Double, HorasMensaisLectivas As Double, HorasMensaisNaoLectivas As Double,
            TotalHorasMensais As Double, TotalImputadoCandidatura As Double, Optional ClassificacaoEcon As String = "")

        ' Each assignment writes only its own field, so their order has no effect. The parameters
        ' share names with the properties, so the underscored fields are what receive the values.
        _ClassificacaoEconomica = ClassificacaoEcon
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
        _IdDocumento = IdDocumento
        _Fk_Formador = Fk_Formador
        _NIF = NIFFormador
        _VencimentoMensal = VencimentoMensal
        _TaxaSSCGA = TaxaSSCGA
        _ValorSSCGA = ValorSSCGA
        _SubDiaRefeicao = SubDiaRefeicao
        ' The argument named for working days feeds the meal-day count.
        _NumDiasRefeicao = NumDiasUteisRefeicao
        _TotalRefeicao = TotalRefeicao
        _HorasSemanais = HorasSemanais
        _CustoHoraPOPH = CustoHoraPOPH
        _HorasMensaisLectivas = HorasMensaisLectivas
        _HorasMensaisNaoLectivas = HorasMensaisNaoLectivas
        _TotalHorasMensais = TotalHorasMensais
        _TotalImputadoACandidatura = TotalImputadoCandidatura
    End Sub

End Class
End Namespace
