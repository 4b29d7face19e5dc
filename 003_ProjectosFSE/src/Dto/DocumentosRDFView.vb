' One row for an RDF document. It holds its ids, the supplier, the process, the amount, the
' registration, payment and expense dates, the invoice number, the supplier type, NC, NIB, the
' economic classification and a payment-type code. Each field is declared directly above its
' property, and one 15-argument constructor sets them all. Nothing is derived or validated. Dates
' stay as strings, and the constructor's argument order differs from the declaration order, so
' callers must follow the signature rather than the layout.
Namespace Dto
Public Class DocumentosRDFView

    Private _IDRDF As Integer
    Public Property IDRDF As Integer
        Get
            Return _IDRDF
        End Get
        Set(value As Integer)
            _IDRDF = value
        End Set
    End Property

    ''' <summary>
    ''' The document number is separate from IDRDF, and both are Integers. Nothing here ties one to
    ''' the other.
    ''' </summary>
    Private _NumDocRDF As Integer
    Public Property NumDocRDF As Integer
        Get
            Return _NumDocRDF
        End Get
        Set(value As Integer)
            _NumDocRDF = value
        End Set
    End Property

    Private _IDFornecedor As Integer
    Public Property IDFornecedor As Integer
        Get
            Return _IDFornecedor
        End Get
        Set(value As Integer)
            _IDFornecedor = value
        End Set
    End Property

    Private _NomeFornecedor As String
    Public Property NomeFornecedor As String
        Get
            Return _NomeFornecedor
        End Get
        Set(value As String)
            _NomeFornecedor = value
        End Set
    End Property

    Private _IDProcesso As Integer
    Public Property IDProcesso As Integer
        Get
            Return _IDProcesso
        End Get
        Set(value As Integer)
            _IDProcesso = value
        End Set
    End Property

    ''' <summary>
    ''' A Double, so sums of many values follow binary floating-point rounding.
    ''' </summary>
    Private _Valor As Double
    Public Property Valor As Double
        Get
            Return _Valor
        End Get
        Set(value As Double)
            _Valor = value
        End Set
    End Property

    ''' <summary>
    ''' This date and the two below are stored as text with no parsing. Any format is accepted, and
    ''' ordering compares strings.
    ''' </summary>
    Private _DataRegisto As String

    Public Property DataRegisto As String
        Get
            Return _DataRegisto
        End Get
        Set(value As String)
            _DataRegisto = value
        End Set
    End Property

    Private _DataPagamento As String

    Public Property DataPagamento As String
        Get
            Return _DataPagamento
        End Get
        Set(value As String)
            _DataPagamento = value
        End Set
    End Property

    ''' <summary>
    ''' Declared before NFactura, but the constructor takes it as its fourteenth argument, after
    ''' ClassfEconomicaRDF.
    ''' </summary>
    Private _DataDespesa As String

    Public Property DataDespesa As String
        Get
            Return _DataDespesa
        End Get
        Set(value As String)
            _DataDespesa = value
        End Set
    End Property

    Private _NFactura As String
    Public Property NFactura As String
        Get
            Return _NFactura
        End Get
        Set(value As String)
            _NFactura = value
        End Set
    End Property

    Private _TipoFornecedor As String
    Public Property TipoFornecedor As String
        Get
            Return _TipoFornecedor
        End Get
        Set(value As String)
            _TipoFornecedor = value
        End Set
    End Property

    Private _NC As String
    Public Property NC As String
        Get
            Return _NC
        End Get
        Set(value As String)
            _NC = value
        End Set
    End Property

    Private _NIB As String
    Public Property NIB As String
        Get
            Return _NIB
        End Get
        Set(value As String)
            _NIB = value
        End Set
    End Property

    Private _ClassfEconomicaRDF As String
    Public Property ClassfEconomicaRDF As String
        Get
            Return _ClassfEconomicaRDF
        End Get
        Set(value As String)
            _ClassfEconomicaRDF = value
        End Set
    End Property

    ''' <summary>
    ''' A numeric code. The meaning of its values is not defined in this class.
    ''' </summary>
    Private _TipoPagamento As Integer

    Public Property TipoPagamento As Integer
        Get
            Return _TipoPagamento
        End Get
        Set(value As Integer)
            _TipoPagamento = value
        End Set
    End Property


    ''' <summary>
    ''' The arguments from DataRegisto through DataDespesa are eight Strings in a row. Putting a
    ''' date in a neighbouring slot, such as the expense date where DataPagamento goes, compiles and
    ''' is stored silently under the wrong name. The last argument, tipoPag, feeds TipoPagamento.
    ''' </summary>
    Public Sub New(IDRDF As Integer, NumDocRDF As Integer, IDFornecedor As Integer, NomeFornecedor As String, IDProcesso As Integer, Valor As Double, DataRegisto As String, DataPagamento As String, NFactura As String, TipoFornecedor As String, NC As String, NIB As String, ClassfEconomicaRDF As String, DataDespesa As String, tipoPag As Integer)
        ' The parameters share names with the properties, and VB is case-insensitive, so inside
        ' New those names refer to the parameters. Writing IDRDF = IDRDF would assign the
        ' parameter to itself and leave the field at 0, which is why the underscored fields are
        ' used.
        _IDRDF = IDRDF
        _NumDocRDF = NumDocRDF
        _IDFornecedor = IDFornecedor
        _NomeFornecedor = NomeFornecedor
        _IDProcesso = IDProcesso
        _Valor = Valor
        _DataRegisto = DataRegisto
        _DataPagamento = DataPagamento
        _DataDespesa = DataDespesa
        _NFactura = NFactura
        _TipoFornecedor = TipoFornecedor
        _NC = NC
        _NIB = NIB
        _ClassfEconomicaRDF = ClassfEconomicaRDF
        _TipoPagamento = tipoPag
    End Sub
End Class
End Namespace
