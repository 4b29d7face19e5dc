' Stand-in for the school-management suite's accounting library (ContabilidadeDAL): a charge
' (an entry of the register of invoices, RDF) as the services hand it out.
Namespace ContabilidadeDAL.DALDTOs

    Public Class DTOEncargo
        Public Property PK_Encargo As Integer
        Public Property Numero_RDF As Integer
        Public Property Data_RDF As Date
        Public Property Data_Fatura As Date
        Public Property Numero_Fatura As String = ""
        ''' <summary>The payment date (a Date), or Nothing while the charge is unpaid.</summary>
        Public Property Data_Pagamento As Object
        Public Property Numero_Requisicao As Integer
        Public Property Numero_FolhaCofre As Integer
        Public Property FK_Folio As Integer
        Public Property Nome_Folio As String = ""
        Public Property Numero_FonteFinanc As String = ""
        Public Property Classificacao_Economica As String = ""
        Public Property Valor_TotalComIva As Double
        Public Property FK_TipoPagamento As Integer
        Public Property Forma_Pagamento As String = ""
        Public Property FK_Fornecedor As Integer
        Public Property Nome_Fornecedor As String = ""
        Public Property FK_PessoalFornecedor As Integer
        Public Property FK_AlunoFornecedor As Integer
    End Class

End Namespace
