' Carries one trainee's identification and contact details as a message derived from MessageBase,
' so it can travel with a source tag. The constructor fills every field in one call, and the
' properties then expose them. All fields except Formando can be overwritten afterwards, with no
' checks. Formando is fixed at construction and may stay Nothing.
Imports MilaLia.Core.Bus
Imports ProjectosFSE.Domain.DAL

Namespace Message
Public Class AlunoEscolhidoParaDocumento
    Inherits MessageBase
    Private _Telefone As String
    Private _Processo As String
    Private _NomeFormando As String
    Private _DataNascimento As String
    Private _Sexo As String
    Private _Nacionalidade As Integer
    Private _Morada As String
    Private _CodigoPostal As Integer
    Private _TipoDocIdentificacao As Integer
    Private _NumeroDocIdentificacao As String
    Private _Formando As Formando
    ''' <summary>
    ''' Telefone comes after NumeroDocIdent in the parameter list, unlike its field order, so
    ''' positional callers must place the phone number second to last. Only Formando is optional,
    ''' defaulting to Nothing; every other value, including empty strings, is stored exactly as
    ''' passed.
    ''' </summary>
    Public Sub New(source As String, Processo As String, NomeFormando As String, DataNascimento As String, Sexo As String, Nacionalidade As Integer, Morada As String, CodigoPostal As Integer, TipoDocIdentificacao As Integer, NumeroDocIdent As String, Telefone As String, Optional Formando As Formando = Nothing)
        ' The source string goes only to the base class, and this class keeps no copy of it.
        MyBase.New(source)
        _Processo = Processo
        _NomeFormando = NomeFormando
        _DataNascimento = DataNascimento
        _Sexo = Sexo
        _Nacionalidade = Nacionalidade
        _Morada = Morada
        _CodigoPostal = CodigoPostal
        _TipoDocIdentificacao = TipoDocIdentificacao
        _NumeroDocIdentificacao = NumeroDocIdent
        _Telefone = Telefone
        _Formando = Formando
    End Sub

    Public Property Telefone As String
        Get
            Return _Telefone
        End Get
        Set(value As String)
            _Telefone = value
        End Set
    End Property

    ''' <summary>
    ''' There is no setter, so the Formando passed to the constructor stays for the message's
    ''' lifetime, or stays Nothing if none was given.
    ''' </summary>
    Public ReadOnly Property Formando As Formando
        Get
            Return _Formando
        End Get
    End Property

    Public Property Processo As String
        Get
            Return _Processo
        End Get
        Set(value As String)
            _Processo = value
        End Set
    End Property

    Public Property NomeFormando As String
        Get
            Return _NomeFormando
        End Get
        Set(value As String)
            _NomeFormando = value
        End Set
    End Property
    ''' <summary>
    ''' The birth date is kept as the caller's text, unparsed, so its format is whatever the sender
    ''' used.
    ''' </summary>
    Public Property DataNascimento As String
        Get
            Return _DataNascimento
        End Get
        Set(value As String)
            _DataNascimento = value
        End Set
    End Property
    Public Property Sexo As String
        Get
            Return _Sexo
        End Get
        Set(value As String)
            _Sexo = value
        End Set
    End Property
    Public Property Nacionalidade As Integer
        Get
            Return _Nacionalidade
        End Get
        Set(value As Integer)
            _Nacionalidade = value
        End Set
    End Property
    Public Property Morada As String
        Get
            Return _Morada
        End Get
        Set(value As String)
            _Morada = value
        End Set
    End Property
    ''' <summary>
    ''' The postal code is held as an Integer, so it keeps no leading zeros or separators from a
    ''' textual code.
    ''' </summary>
    Public Property CodigoPostal As Integer
        Get
            Return _CodigoPostal
        End Get
        Set(value As Integer)
            _CodigoPostal = value
        End Set
    End Property
    ''' <summary>
    ''' Like Nacionalidade, the document type is a bare numeric code, and its meaning is not defined
    ''' in this class.
    ''' </summary>
    Public Property TipoDocIdentificacao As Integer
        Get
            Return _TipoDocIdentificacao
        End Get
        Set(value As Integer)
            _TipoDocIdentificacao = value
        End Set
    End Property
    Public Property NumeroDocIdentificacao As String
        Get
            Return _NumeroDocIdentificacao
        End Get
        Set(value As String)
            _NumeroDocIdentificacao = value
        End Set
    End Property

End Class
End Namespace
