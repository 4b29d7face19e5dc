' Holds the personal, identification and contact data of one trainer, with a single conversion
' back to the data-layer type. All fifteen values enter through the constructor and are kept in
' private fields behind pass-through properties that neither validate nor convert anything.
' MapToDal builds a DAL.Formador from the identifier alone, so the rest of the view's data plays
' no part in that conversion.
Namespace Dto
    Public Class FormadorView

#Region "Variaveis"

        ''' <summary>
        ''' This identifier is the only value MapToDal passes on to the data-layer object.
        ''' </summary>
        Private _idFormador As Integer
        Private _Processo As Integer
        Private _Nome As String
        Private _NumeroDocIdentificacao As String
        Private _Nif As String
        ''' <summary>
        ''' Tipo and Vinculo are stored as raw integers with no range check, so any Integer value is
        ''' accepted and returned unchanged.
        ''' </summary>
        Private _Tipo As Integer
        Private _Independente As Boolean
        Private _Vinculo As Integer
        Private _NumeroCAP As String
        ''' <summary>
        ''' The validity is kept as text rather than a date, so no parsing or format checking
        ''' happens here, and the property returns whatever string the caller passed.
        ''' </summary>
        Private _ValidadeCAP As String
        Private _Morada As String
        ''' <summary>
        ''' Address, postcode, phone, mobile and email are free text, and no format rules are
        ''' applied to them.
        ''' </summary>
        Private _CodigoPostal As String
        Private _Telefone As String
        Private _Telemovel As String
        Private _Email As String

#End Region

#Region "Propriedades"

        Public Property idFormador As Integer
            Get
                Return _idFormador
            End Get
            Set(ByVal value As Integer)
                _idFormador = value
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

        ''' <summary>
        ''' Backed by _NumeroDocIdentificacao, which the constructor fills from the parameter named
        ''' NumeroDocIndent.
        ''' </summary>
        Public Property NumeroDocIdentificacao As String


            Get
                Return _NumeroDocIdentificacao
            End Get
            Set(ByVal value As String)
                _NumeroDocIdentificacao = value
            End Set
        End Property

        Public Property Nif As String


            Get
                Return _Nif
            End Get
            Set(ByVal value As String)
                _Nif = value
            End Set
        End Property

        Public Property Tipo As Integer
            Get
                Return _Tipo
            End Get
            Set(ByVal value As Integer)
                _Tipo = value
            End Set
        End Property

        Public Property Independente As Boolean


            Get
                Return _Independente
            End Get
            Set(ByVal value As Boolean)
                _Independente = value
            End Set
        End Property

        Public Property Vinculo As Integer


            Get
                Return _Vinculo
            End Get
            Set(ByVal value As Integer)
                _Vinculo = value
            End Set
        End Property

        Public Property NumeroCAP As String


            Get
                Return _NumeroCAP
            End Get
            Set(ByVal value As String)
                _NumeroCAP = value
            End Set
        End Property

        Public Property ValidadeCAP As String


            Get
                Return _ValidadeCAP
            End Get
            Set(ByVal value As String)
                _ValidadeCAP = value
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

        Public Property Telemovel As String


            Get
                Return _Telemovel
            End Get
            Set(ByVal value As String)
                _Telemovel = value
            End Set
        End Property

        Public Property Email As String


            Get
                Return _Email
            End Get
            Set(ByVal value As String)
                _Email = value
            End Set
        End Property
#End Region

#Region "Metodos"

        ''' <summary>
        ''' Returns a new DAL.Formador built only from idFormador, so changes made to any other
        ''' property of this view do not appear in the returned object.
        ''' </summary>
        Public Function MapToDal() As DAL.Formador

            Return New DAL.Formador(Me.idFormador)

        End Function

#End Region

#Region "Construtor"

        ''' <summary>
        ''' Every field must be given here because the class has no parameterless constructor. Many
        ''' neighbouring parameters share a type, for example Nome, NumeroDocIndent and Nif are all
        ''' strings and Tipo and Vinculo are integers on either side of a Boolean. A mistaken
        ''' argument order therefore compiles and assigns values to the wrong fields.
        ''' </summary>
        Public Sub New(ByVal IdFormador As Integer, ByVal Processo As Integer, ByVal Nome As String, ByVal NumeroDocIndent As String,
                       ByVal Nif As String, ByVal Tipo As Integer, ByVal Independente As Boolean, ByVal Vinculo As Integer, ByVal NumeroCAP As String,
                       ByVal ValidadeCAP As String, ByVal Morada As String, ByVal CodigoPostal As String, ByVal Telefone As String,
                       ByVal Telemovel As String, ByVal Email As String)
            _idFormador = IdFormador
            _Processo = Processo
            _Nome = Nome
            _NumeroDocIdentificacao = NumeroDocIndent
            _Nif = Nif
            _Tipo = Tipo
            _Independente = Independente
            _Vinculo = Vinculo
            _NumeroCAP = NumeroCAP
            _ValidadeCAP = ValidadeCAP
            _Morada = Morada
            _CodigoPostal = CodigoPostal
            _Telefone = Telefone
            _Telemovel = Telemovel
            _Email = Email

        End Sub

#End Region
    End Class
End Namespace
