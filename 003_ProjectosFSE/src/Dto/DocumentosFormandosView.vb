' One row of a trainee-document listing. It holds the payment date and document number as text,
' and the trainee, class, rubric and MEFF each as a key plus display text. It also holds the
' document's value, the amount imputed, and the base document's key and type. A single 15-argument
' constructor fills every field, and all fields stay editable afterwards. Nothing is computed or
' checked.
Imports System

Namespace Dto
Public Class DocumentosFormandosView

    Private _Pk_DocumentoFormando As Integer
    ''' <summary>
    ''' Kept as text and never parsed. Ordering by this property compares the strings, not dates.
    ''' </summary>
    Private _DataPagamento As String
    Private _NDocumento As String
    ''' <summary>
    ''' This is the trainee's key, even though the name differs from the Fk_Formando used in the
    ''' other trainee views.
    ''' </summary>
    Private _Fk_Aluno As Integer
    Private _Nome As String
    ''' <summary>
    ''' Each key is stored next to its display text: Fk_Turma/Turma, Fk_Rubrica/Rubrica and
    ''' Fk_MEFF/MEFF. They have separate setters, so changing one of a pair leaves the other as it
    ''' was.
    ''' </summary>
    Private _Fk_Turma As Integer
    Private _Turma As String
    Private _Fk_Rubrica As Integer
    Private _Rubrica As String
    Private _ValorDoc As Double
    ''' <summary>
    ''' Stored independently of ValorDoc. There is no check that the imputed amount stays within the
    ''' document value; for example, 120 imputed against a 100 document is accepted.
    ''' </summary>
    Private _ValorImputado As Double
    Private _Fk_MEFF As Integer
    Private _MEFF As String
    Private _Fk_Documento As Integer
    Private _TipoDocumento As TipoDocumento

    Public Property Fk_Documento As Integer
        Get
            Return _Fk_Documento
        End Get
        Set(value As Integer)
            _Fk_Documento = value
        End Set
    End Property
    Public Property Fk_MEFF As Integer
        Get
            Return _Fk_MEFF
        End Get
        Set(value As Integer)
            _Fk_MEFF = value
        End Set
    End Property
    Public Property Fk_Turma As Integer
        Get
            Return _Fk_Turma
        End Get
        Set(value As Integer)
            _Fk_Turma = value
        End Set
    End Property

    Public Property Fk_Aluno As Integer
        Get
            Return _Fk_Aluno
        End Get
        Set(value As Integer)
            _Fk_Aluno = value
        End Set
    End Property

    Public Property Pk_DocumentoFormando As Integer
        Get
            Return _Pk_DocumentoFormando
        End Get
        Set(value As Integer)
            _Pk_DocumentoFormando = value
        End Set
    End Property

    Public Property DataPagamento As String
        Get
            Return _DataPagamento
        End Get
        Set(value As String)
            _DataPagamento = value
        End Set
    End Property
    Public Property NDocumento As String
        Get
            Return _NDocumento
        End Get
        Set(value As String)
            _NDocumento = value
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
    Public Property Rubrica As String
        Get
            Return _Rubrica
        End Get
        Set(value As String)
            _Rubrica = value
        End Set
    End Property
    Public Property ValorDoc As Double
        Get
            Return _ValorDoc
        End Get
        Set(value As Double)
            _ValorDoc = value
        End Set
    End Property
    Public Property ValorImputado As Double
        Get
            Return _ValorImputado
        End Get
        Set(value As Double)
            _ValorImputado = value
        End Set
    End Property

    Public Property MEFF As String
        Get
            Return _MEFF
        End Get
        Set(value As String)
            _MEFF = value
        End Set
    End Property

    Public Property Fk_Rubrica As Integer
        Get
            Return _Fk_Rubrica
        End Get
        Set(value As Integer)
            _Fk_Rubrica = value
        End Set
    End Property

    Public Property TipoDocumento As TipoDocumento
        Get
            Return _TipoDocumento
        End Get
        Set(value As TipoDocumento)
            _TipoDocumento = value
        End Set
    End Property

    ''' <summary>
    ''' The arguments are positional, and each key comes directly before its display text. Fk_Turma
    ''' and FkRubrica are Integers, and Turma and Rubrica are Strings. Long runs of alike-typed
    ''' arguments mean a swapped pair compiles and fills the wrong property without any error.
    ''' </summary>
    Public Sub New(Pk As Integer, DataPag As String, NDoc As String, Fk_Aluno As Integer, Nome As String, Fk_Turma As Integer, Turma As String, FkRubrica As Integer, Rubrica As String, ValorDoc As Double, ValorImp As Double, FkMeff As Integer, MEFF As String, Fk_Documento As Integer, TipoDocumento As TipoDocumento)
        ' MEFF, Nome, Fk_Aluno, Fk_Documento and TipoDocumento are both parameters and property
        ' names. Inside the constructor they mean the parameters, so the underscored fields are
        ' what get assigned.
        _Pk_DocumentoFormando = Pk
        _DataPagamento = DataPag
        _NDocumento = NDoc
        _Fk_Aluno = Fk_Aluno
        _Nome = Nome
        _Fk_Turma = Fk_Turma
        _Turma = Turma
        _Fk_Rubrica = FkRubrica
        _Rubrica = Rubrica
        _ValorDoc = ValorDoc
        _ValorImputado = ValorImp
        _Fk_MEFF = FkMeff
        _MEFF = MEFF
        _Fk_Documento = Fk_Documento
        _TipoDocumento = TipoDocumento
    End Sub

End Class
End Namespace
