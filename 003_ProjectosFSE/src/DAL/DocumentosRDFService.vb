' Looks up and saves supplier records, and builds the payee details for a list of documents.
' Supplier lookups pick their key by NIF: a NIF other than "" or "0" selects by NIF, and any other
' value selects by the external supplier key. For a document without a supplier, the payee is
' sought in a fixed order: a trainee, then an imputed trainer, then an occasional trainer, then a
' salaried trainer, and finally the school name. Each method loads its own data, and no state is
' shared between calls.
Imports MilaLia.Core.Extensions
Namespace DAL
    Public Class DocumentosRDFService

#Region "Documentos Rdf"

        Public Function GetListaFornecedores() As FornecedorCollection
            Return New FornecedorCollection().Load()
        End Function

        Public Function GetListaIDRegistosRDFUsadosMapaDocumentos(IDProjecto As Integer) As List(Of Integer)
            Dim oColFornecedor = New FornecedorCollection().Load()
            ' Each loaded supplier key appears once, highest first; for example, keys 3, 7 and 5
            ' give 7, 5, 3.
            Return (From a In oColFornecedor Order By a.Pk_Fornecedor Descending Select a.Pk_Fornecedor).Distinct().ToList
        End Function

        ''' <summary>
        ''' A NIF of "" or "0" counts as absent, so the record is found through fkFornecedor
        ''' instead.
        ''' </summary>
        Public Function GetPkFornecedor(NIF As String, fkFornecedor As Integer) As Integer
            If NIF <> "" And NIF <> "0" Then
                Return New Fornecedor(Fornecedor.Columns.NIF, NIF).Pk_Fornecedor
            Else
                Return New Fornecedor(Fornecedor.Columns.Fk_FornecedorGestContEsc, fkFornecedor).Pk_Fornecedor
            End If

        End Function

        Public Function GetListaFornecedorDosDocumentos(listaDocumentos As List(Of Documento), nomeEscola As String) As Dictionary(Of Integer, Tuple(Of String, String, String, Integer))

            Dim vardic = New Dictionary(Of Integer, Tuple(Of String, String, String, Integer))()
            ' The suppliers are loaded once here, so documents that have a supplier are matched in
            ' memory instead of by a query per document.
            Dim listaFornecedores = New FornecedorCollection().Load.GetList()

            For Each vrItem In listaDocumentos

                Dim subrube As Integer = vrItem.Fk_SubRubrica
                Dim pkFform As Integer = vrItem.Fk_Fornecedor
                Dim Nom_Fornecedor As String = ""
                Dim NIF_Fornecedor As String = ""
                Dim Nacionalidade As String = "Portugal"
                Dim IdAluno As Integer = 0

                ' A zero supplier key means the payee is a person. Each later source is tried only
                ' when the earlier one returned a zero key, and it overwrites the name and NIF
                ' found before it.
                If pkFform = 0 Then
                    Dim Imput As Boolean = False
                    Dim fora As Boolean = False
                    Dim contrat As Boolean = False
                    Dim vrFf = (New DocumentosFormandoServices).GetFormandoDoDocumento(vrItem.Pk_Documento)
                    Nom_Fornecedor = vrFf.Nome
                    NIF_Fornecedor = vrFf.NIF
                    IdAluno = vrFf.Fk_Aluno.GetValueOrDefault()
                    ' Nationality stays "Portugal" unless the trainee has a nationality key above
                    ' zero.
                    If vrFf.Fk_Nacionalidade > 0 Then Nacionalidade = New Nacionalidade(vrFf.Fk_Nacionalidade).Designacao

                    If vrFf.Id = 0 Then
                        Dim vrFImp As Formador = (New DocumentoImputacoesService).GetFormadorDocImputacoes(vrItem.Pk_Documento)
                        Nom_Fornecedor = vrFImp.Nome
                        NIF_Fornecedor = vrFImp.NIF
                        If vrFImp.Pk_Formador <> 0 Then Imput = True

                        If vrFImp.Pk_Formador = 0 Then
                            Dim vrForDoc As Formador = (New DocumentosFormadorEventualService).GetFormadorDoDocumento(vrItem.Pk_Documento)
                            Nom_Fornecedor = vrForDoc.Nome
                            NIF_Fornecedor = vrForDoc.NIF
                            If vrForDoc.Pk_Formador <> 0 Then fora = True

                            If vrForDoc.Pk_Formador = 0 Then
                                ' This is the last source: the trainer linked to the document
                                ' through its salary record.
                                Dim vrFContr As New DocumentosVencimentosFormador(DocumentosVencimentosFormador.Columns.Fk_Documento, vrItem.Pk_Documento)

                                If vrFContr IsNot Nothing Then
                                    Dim vrdfor As New Formador(vrFContr.Fk_Formador)
                                    If vrdfor IsNot Nothing Then
                                        Nom_Fornecedor = vrdfor.Nome
                                        NIF_Fornecedor = vrdfor.NIF
                                        If vrdfor.Pk_Formador <> 0 Then contrat = True
                                    End If

                                End If
                            End If
                        End If
                    End If


                    ' The school name is used only when no source matched, and the NIF keeps
                    ' whatever the last lookup returned.
                    If vrFf.Id = 0 And Imput = False And fora = False And contrat = False Then
                        Nom_Fornecedor = nomeEscola
                    End If

                Else
                    Dim frne = listaFornecedores.Find(Function(f As Fornecedor) f.Pk_Fornecedor = pkFform)

                    Nom_Fornecedor = frne.Designacao
                    ' The NIF is taken from the document, not from the supplier record.
                    NIF_Fornecedor = vrItem.NIPCFornecedor

                End If

                ' Indexer assignment lets a repeated document key replace the earlier entry. The
                ' tuple holds name, NIF, nationality and the trainee's student key (0 for any other payee).
                vardic(vrItem.Pk_Documento) = Tuple.Create(Nom_Fornecedor, NIF_Fornecedor, Nacionalidade, IdAluno)

            Next
            Return vardic
        End Function

        ''' <summary>
        ''' Both branches write the same three fields. The NIF test only decides whether the record
        ''' is loaded by NIF or by the external key, so the same key rule as GetPkFornecedor
        ''' applies.
        ''' </summary>
        Sub SaveFornecedor(Nome As String, Pk_Fornecedor As Integer, NIF As String)
            If NIF <> "" And NIF <> "0" Then
                Dim oFrn = New Fornecedor(Fornecedor.Columns.NIF, NIF)
                oFrn.Designacao = Nome
                oFrn.Fk_FornecedorGestContEsc = Pk_Fornecedor
                oFrn.NIF = NIF
                oFrn.Save()
            Else
                Dim oFrn = New Fornecedor(Fornecedor.Columns.Fk_FornecedorGestContEsc, Pk_Fornecedor)
                oFrn.Designacao = Nome
                oFrn.Fk_FornecedorGestContEsc = Pk_Fornecedor
                oFrn.NIF = NIF
                oFrn.Save()
            End If

        End Sub

#End Region

    End Class
End Namespace
