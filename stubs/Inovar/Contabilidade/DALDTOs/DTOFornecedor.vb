' Stand-in for the school-management suite's accounting library (ContabilidadeDAL): a supplier.
' The bank-file screen also builds one per payee, carrying the amount in Observacoes_Fornecedor.
Namespace ContabilidadeDAL.DALDTOs

    Public Class DTOFornecedor
        Public Property PK_Fornecedor As Integer
        Public Property Codigo_Fornecedor As String = ""
        Public Property Activo As Boolean
        Public Property Nome_Fornecedor As String = ""
        Public Property NIF_Fornecedor As String = ""
        Public Property Referencia_Fornecedor As String = ""
        Public Property Morada_Fornecedor As String = ""
        Public Property FK_CodigoPostal As Integer
        Public Property Localidade_Fornecedor As String = ""
        Public Property Telefone_Fornecedor As String = ""
        Public Property Fax_Fornecedor As String = ""
        Public Property NIB_Fornecedor As String = ""
        Public Property Email_Fornecedor As String = ""
        Public Property Contacto_Fornecedor As String = ""
        Public Property Banco_Fornecedor As String = ""
        Public Property ContaCorrente_Fornecedor As String = ""
        Public Property ContaPOC_Fornecedor As String = ""
        Public Property Site_Fornecedor As String = ""
        Public Property Observacoes_Fornecedor As String = ""
        Public Property FK_Pais As Integer
        Public Property Tipo_Fornecedor As String = ""
        Public Property _IBAN As String = ""
        Public Property _SWIFT As String = ""
        Public Property FK_Aluno As Integer

        Public Sub New()
        End Sub

        Public Sub New(PK_Fornecedor As Integer, Codigo_Fornecedor As String, Activo As Boolean, Nome_Fornecedor As String, NIF_Fornecedor As String,
                       Referencia_Fornecedor As String, Morada_Fornecedor As String, FK_CodigoPostal As Integer, Localidade_Fornecedor As String,
                       Telefone_Fornecedor As String, Fax_Fornecedor As String, NIB_Fornecedor As String, Email_Fornecedor As String,
                       Contacto_Fornecedor As String, Banco_Fornecedor As String, ContaCorrente_Fornecedor As String, ContaPOC_Fornecedor As String,
                       Site_Fornecedor As String, Observacoes_Fornecedor As String, FK_Pais As Integer, Tipo_Fornecedor As String,
                       IBAN As String, SWIFT As String, FK_Aluno As Integer)
            Me.PK_Fornecedor = PK_Fornecedor
            Me.Codigo_Fornecedor = Codigo_Fornecedor
            Me.Activo = Activo
            Me.Nome_Fornecedor = Nome_Fornecedor
            Me.NIF_Fornecedor = NIF_Fornecedor
            Me.Referencia_Fornecedor = Referencia_Fornecedor
            Me.Morada_Fornecedor = Morada_Fornecedor
            Me.FK_CodigoPostal = FK_CodigoPostal
            Me.Localidade_Fornecedor = Localidade_Fornecedor
            Me.Telefone_Fornecedor = Telefone_Fornecedor
            Me.Fax_Fornecedor = Fax_Fornecedor
            Me.NIB_Fornecedor = NIB_Fornecedor
            Me.Email_Fornecedor = Email_Fornecedor
            Me.Contacto_Fornecedor = Contacto_Fornecedor
            Me.Banco_Fornecedor = Banco_Fornecedor
            Me.ContaCorrente_Fornecedor = ContaCorrente_Fornecedor
            Me.ContaPOC_Fornecedor = ContaPOC_Fornecedor
            Me.Site_Fornecedor = Site_Fornecedor
            Me.Observacoes_Fornecedor = Observacoes_Fornecedor
            Me.FK_Pais = FK_Pais
            Me.Tipo_Fornecedor = Tipo_Fornecedor
            _IBAN = IBAN
            _SWIFT = SWIFT
            Me.FK_Aluno = FK_Aluno
        End Sub
    End Class

End Namespace
