' Links one trainee document record to its trainee, its base document, its document type and a
' MEFF key. The constructor sets all five values, and the properties allow later changes.
Namespace Dto
Public Class DocumentoFormandoDadosGeraisView

    Private _Pk_DocumentoFormando As Integer
    Private _Fk_Formando As Integer
    Private _Fk_Documento As Integer
    ''' <summary>
    ''' Its type is TipoDocumento, and the property below carries the same name as that type.
    ''' </summary>
    Private _TipoDocumento As TipoDocumento
    Private _Fk_MEFF As Integer

    Public Property Pk_DocumentoFormando As Integer
        Get
            Return _Pk_DocumentoFormando
        End Get
        Set(value As Integer)
            _Pk_DocumentoFormando = value
        End Set
    End Property
    Public Property Fk_Formando As Integer
        Get
            Return _Fk_Formando
        End Get
        Set(value As Integer)
            _Fk_Formando = value
        End Set
    End Property
    Public Property Fk_Documento As Integer
        Get
            Return _Fk_Documento
        End Get
        Set(value As Integer)
            _Fk_Documento = value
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
    Public Property Fk_MEFF As Integer
        Get
            Return _Fk_MEFF
        End Get
        Set(value As Integer)
            _Fk_MEFF = value
        End Set
    End Property

    ''' <summary>
    ''' PkDocumentoFormando, FkFormando and FkDocumento drop the underscore, but Fk_MEFF and
    ''' TipoDocumento keep the property names. Inside the constructor those two names mean the
    ''' parameters, which is why the values are assigned to the underscored fields.
    ''' </summary>
    Public Sub New(PkDocumentoFormando As Integer, FkFormando As Integer,
                   FkDocumento As Integer, TipoDocumento As TipoDocumento, Fk_MEFF As Integer)

        _Pk_DocumentoFormando = PkDocumentoFormando
        _Fk_Formando = FkFormando
        _Fk_Documento = FkDocumento
        _TipoDocumento = TipoDocumento
        _Fk_MEFF = Fk_MEFF

    End Sub
End Class
End Namespace
