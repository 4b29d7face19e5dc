Imports SubSonic
Namespace DAL
''' <summary>
''' The names of the tables of the FSE database, for queries built as text.
''' </summary>
Public Class Tables
    ''' <summary>
    ''' Each value must match the table name that a record class registers with the provider; for
    ''' example, D_Log and DataRefeicaoDocumento pass these same strings to AddSchema, so a text
    ''' query naming Tables.D_Log finds that schema.
    ''' </summary>
    Public Shared Accao As String = "Accao"
    Public Shared BancoDeHoras As String = "BancoDeHoras"
    Public Shared Configuracao As String = "Configuracao"
    Public Shared D_Log As String = "D_Log"
    Public Shared DataRefeicaoDocumento As String = "DataRefeicaoDocumento"
    Public Shared DataSincronizacao As String = "DataSincronizacao"
    Public Shared DisciplinaDaAccao As String = "DisciplinaDaAccao"
    Public Shared Documento As String = "Documento"
    Public Shared DocumentoDaAccao As String = "DocumentoDaAccao"
    Public Shared DocumentoFormadorEventual As String = "DocumentoFormadorEventual"
    Public Shared DocumentoFormandoAlimentacao As String = "DocumentoFormandoAlimentacao"
    Public Shared DocumentoFormandoAlimentacaoEspecie As String = "DocumentoFormandoAlimentacaoEspecie"
    Public Shared DocumentoFormandoAlojamento As String = "DocumentoFormandoAlojamento"
    Public Shared DocumentoFormandoAlojamentoEspecie As String = "DocumentoFormandoAlojamentoEspecie"
    Public Shared DocumentoFormandoBolsa As String = "DocumentoFormandoBolsa"
    Public Shared DocumentoFormandoMaterialEstudo As String = "DocumentoFormandoMaterialEstudo"
    Public Shared DocumentoFormandoOutro As String = "DocumentoFormandoOutro"
    Public Shared DocumentoFormandoTransporteEspecie As String = "DocumentoFormandoTransporteEspecie"
    Public Shared DocumentoFormandoTransportes As String = "DocumentoFormandoTransportes"
    Public Shared DocumentoImputacao As String = "DocumentoImputacao"
    Public Shared DocumentosVencimentosFormador As String = "DocumentosVencimentosFormador"
    Public Shared EscalaoRendimento As String = "EscalaoRendimento"
    Public Shared Formador As String = "Formador"
    Public Shared FormadorEmAccao As String = "FormadorEmAccao"
    Public Shared FormadorEventual As String = "FormadorEventual"
    Public Shared Formando As String = "Formando"
    Public Shared FormandoEmAccao As String = "FormandoEmAccao"
    Public Shared Fornecedor As String = "Fornecedor"
    Public Shared Habilitacoes As String = "Habilitacoes"
    Public Shared IAS As String = "IAS"
    Public Shared ImputacaoVencimento As String = "ImputacaoVencimento"
    Public Shared LigacaoNacionalidades As String = "LigacaoNacionalidades"
    Public Shared LogotipoRelatorioFSE As String = "LogotipoRelatorioFSE"
    Public Shared MEFF As String = "MEFF"
    Public Shared Medida As String = "Medida"
    Public Shared MesesImputacao As String = "MesesImputacao"
    Public Shared MontantesRecebidos As String = "MontantesRecebidos"
    Public Shared Nacionalidade As String = "Nacionalidade"
    Public Shared Projecto As String = "Projecto"
    Public Shared ResumoMontantesRubrica As String = "ResumoMontantesRubrica"
    Public Shared RubricaEstruturaCustos As String = "RubricaEstruturaCustos"
    Public Shared SituacaoEmprego As String = "SituacaoEmprego"
    Public Shared SituacaoFormando As String = "SituacaoFormando"
    Public Shared TabelaDeImportacaoDados As String = "TabelaDeImportacaoDados"
    Public Shared TabelaEscalaoPreco As String = "TabelaEscalaoPreco"
    Public Shared TipoDocumentoIdentificacao As String = "TipoDocumentoIdentificacao"
    Public Shared ValoresMEFF As String = "ValoresMEFF"
    Public Shared VencimentosFormador As String = "VencimentosFormador"
    Public Shared Vinculo As String = "Vinculo"
End Class

''' <summary>
''' Entry point of the queries on the FSE database; a query on a table of another database runs on
''' that table's provider.
''' </summary>
Public Class DB
    ''' <summary>
    ''' The provider is looked up by the key "ProjectosFseProvider" on every access, with no
    ''' caching. The record classes build and register their schemas under this same key, so the
    ''' queries started below run against the tables those classes describe.
    ''' </summary>
    Public Shared ReadOnly Property Provider As DataProvider
        Get
            Return DataService.Providers("ProjectosFseProvider")
        End Get
    End Property

    ''' <summary>
    ''' The connection string of the FSE database.
    ''' </summary>
    Public Shared ReadOnly Property ProjectosFSE As String
        Get
            ' Read from the provider on each call, so it follows whatever connection string that
            ' provider holds at the time.
            Return Provider.DefaultConnectionString
        End Get
    End Property

    ''' <summary>
    ''' Starts a SubSonic SELECT bound to the FSE provider with no column list; callers chain From,
    ''' Where and the execution call onto the returned SqlQuery.
    ''' </summary>
    Public Shared Function [Select]() As SqlQuery
        ' A new query object is built on each call, so separate calls never share query state.
        Return New [Select](Provider)
    End Function

    ''' <summary>
    ''' The column names are passed through unchanged, so they must be spelled as in the database;
    ''' the Columns structures of the record classes hold those spellings, e.g.
    ''' DB.Select(D_Log.Columns.Assunto, D_Log.Columns.Data) selects two columns once From names
    ''' that table.
    ''' </summary>
    Public Shared Function [Select](ParamArray columns As String()) As SqlQuery
        Return New [Select](Provider, columns)
    End Function
End Class
End Namespace
