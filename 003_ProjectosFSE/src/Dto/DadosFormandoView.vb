' Holds one trainee's identity, class, course, contact, schooling and income data as a flat view.
' All of it except NIB arrives through a single positional constructor, and after that it is read
' and changed through plain properties. No property is derived from another one, and nothing is
' validated. MapToDal is the only way back to the domain layer, and it uses Pk_Formando alone. The
' key therefore has to name an existing trainee before the view is converted, and edits made to
' the other fields stay on the view.
Namespace Dto
Public Class DadosFormandoView

    ''' <summary>
    ''' Backing field for the key that MapToDal passes to the factory. It is the only field that
    ''' affects the conversion result.
    ''' </summary>
    Private _Pk_Formando As Integer
    Private _Processo As Integer
    Private _Nome As String
    Private _Turma As String
    Private _NCurso As Integer
    Private _NAccao As Integer
    Private _Nacionalidade As String
    Private _TipoDocumento As String
    Private _NDocIdent As String
    ''' <summary>
    ''' The birth date is kept as text and never parsed here, so whatever format the caller supplies
    ''' is stored as is. Ordering by this field compares strings, not dates.
    ''' </summary>
    Private _DataNascimento As String
    Private _Sexo As String
    Private _Morada As String
    Private _Postal As String
    Private _Telefone As String
    Private _Habilitacoes As String
    Private _AbrangidoASE As String
    Private _Emprego As String
    Private _SituacaoFormando As String
    ''' <summary>
    ''' Filled from the constructor parameter Rendimento, not from a parameter with the field's own
    ''' name.
    ''' </summary>
    Private _EscalaoRendimento As String
    ''' <summary>
    ''' Filled from the constructor parameter Financiamento. Its Boolean default of False only
    ''' applies to a view built before a value is passed.
    ''' </summary>
    Private _Financiado As Boolean
    ''' <summary>
    ''' The only auto-property here, and the constructor does not set it. It stays Nothing until a
    ''' caller assigns it.
    ''' </summary>
    Public Property NIB As String

    ''' <summary>
    ''' The trainee's record is loaded anew by the key. Changes made to any other property of this
    ''' view are not carried over by this method.
    ''' </summary>
    Public Function MapToDal() As Domain.DAL.Formando
        ' The result is whatever GetById returns for this key. The method adds no null or
        ' existence check of its own.
        Return Domain.Factorys.FormandoFactory.GetById(_Pk_Formando)
    End Function

    Public Property Pk_Formando As Integer
        Get
            Return _Pk_Formando
        End Get
        Set(value As Integer)
            _Pk_Formando = value
        End Set
    End Property
    Public Property Processo As Integer
        Get
            Return _Processo
        End Get
        Set(value As Integer)
            _Processo = value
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
    Public Property Turma As String
        Get
            Return _Turma
        End Get
        Set(value As String)
            _Turma = value
        End Set
    End Property
    Public Property NCurso As Integer
        Get
            Return _NCurso
        End Get
        Set(value As Integer)
            _NCurso = value
        End Set
    End Property
    Public Property NAccao As Integer
        Get
            Return _NAccao
        End Get
        Set(value As Integer)
            _NAccao = value
        End Set
    End Property
    Public Property Nacionalidade As String
        Get
            Return _Nacionalidade
        End Get
        Set(value As String)
            _Nacionalidade = value
        End Set
    End Property
    Public Property TipoDocumento As String
        Get
            Return _TipoDocumento
        End Get
        Set(value As String)
            _TipoDocumento = value
        End Set
    End Property
    Public Property NDocIdent As String
        Get
            Return _NDocIdent
        End Get
        Set(value As String)
            _NDocIdent = value
        End Set
    End Property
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
    Public Property Morada As String
        Get
            Return _Morada
        End Get
        Set(value As String)
            _Morada = value
        End Set
    End Property
    Public Property Postal As String
        Get
            Return _Postal
        End Get
        Set(value As String)
            _Postal = value
        End Set
    End Property
    Public Property Telefone As String
        Get
            Return _Telefone
        End Get
        Set(value As String)
            _Telefone = value
        End Set
    End Property
    Public Property Habilitacoes As String
        Get
            Return _Habilitacoes
        End Get
        Set(value As String)
            _Habilitacoes = value
        End Set
    End Property
    Public Property AbrangidoASE As String
        Get
            Return _AbrangidoASE
        End Get
        Set(value As String)
            _AbrangidoASE = value
        End Set
    End Property
    Public Property Emprego As String
        Get
            Return _Emprego
        End Get
        Set(value As String)
            _Emprego = value
        End Set
    End Property
    Public Property SituacaoFormando As String
        Get
            Return _SituacaoFormando
        End Get
        Set(value As String)
            _SituacaoFormando = value
        End Set
    End Property
    Public Property EscalaoRendimento As String
        Get
            Return _EscalaoRendimento
        End Get
        Set(value As String)
            _EscalaoRendimento = value
        End Set
    End Property
    Public Property Financiado As Boolean
        Get
            Return _Financiado
        End Get
        Set(value As Boolean)
            _Financiado = value
        End Set
    End Property

    ''' <summary>
    ''' The arguments are positional, and their order differs from the field order: Pk_Formando
    ''' comes near the end. Many neighbouring arguments share a type, such as NCurso and NAccao
    ''' (both Integer) or the long run of Strings, so a swapped pair compiles and silently lands in
    ''' the wrong properties.
    ''' </summary>
    Public Sub New(Processo As Integer, Nome As String, Turma As String, NCurso As Integer, NAccao As Integer,
                   Nacionalidade As String, TipoDocumento As String, NDocIdent As String, DataNascimento As String,
                    Sexo As String, Morada As String, Postal As String, Telefone As String, Habilitacoes As String,
                    AbrangidoASE As String, Emprego As String, SituacaoFormando As String, Rendimento As String, Pk_Formando As Integer, Financiamento As Boolean)

        ' The parameters mostly share names with the properties, so inside this constructor the
        ' plain names refer to the parameters. Assigning to the underscored fields is what
        ' actually stores the values.
        _Pk_Formando = Pk_Formando
        _Processo = Processo
        _Nome = Nome
        _Turma = Turma
        _NCurso = NCurso
        _NAccao = NAccao
        _Nacionalidade = Nacionalidade
        _TipoDocumento = TipoDocumento
        _NDocIdent = NDocIdent
        _DataNascimento = DataNascimento
        _Sexo = Sexo
        _Morada = Morada
        _Postal = Postal
        _Telefone = Telefone
        _Habilitacoes = Habilitacoes
        _AbrangidoASE = AbrangidoASE
        _Emprego = Emprego
        _SituacaoFormando = SituacaoFormando
        _EscalaoRendimento = Rendimento
        _Financiado = Financiamento

    End Sub

End Class
End Namespace
