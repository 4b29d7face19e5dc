Namespace DAL
''' <summary>
''' Holds the price-bracket table for each project: reading it, listing the ASE levels its students
''' use, and saving user edits.
''' </summary>
Public Class EscaloesSerivice

    ''' <summary>
    ''' Retorna a Tabela de Escaloes de Preco, para o projecto RPROD.
    ''' </summary>
    Public Function GetTabelaEscaloes(ByVal idProjecto As Integer) As TabelaEscalaoPrecoCollection
        Return DB.Select.From(TabelaEscalaoPreco.Schema).Where(TabelaEscalaoPreco.Columns.FK_Projecto).IsEqualTo(idProjecto).ExecuteAsCollection(Of TabelaEscalaoPrecoCollection)()
    End Function

    ''' <summary>
    ''' Retorna os escaloes ASE que estão a ser usados pelos formandos, com vista à montagem de uma tabela de escalões de preço.
    ''' </summary>
    Public Function GetEscaloesFormandos(ByVal idProjecto As Integer) As DataTable
        ' Distinct gives each ASE level once, even when many students across the project's courses
        ' share it.
        Return DB.Select("Distinct " & FormandoEmAccao.Columns.EscalaoASE).From(Projecto.Schema).InnerJoin(Accao.Fk_ProjectoColumn, Projecto.Pk_ProjectoColumn).InnerJoin(FormandoEmAccao.Fk_AccaoColumn, Accao.Pk_AccaoColumn).Where(Projecto.Columns.Pk_Projecto).IsEqualTo(idProjecto).ExecuteDataSet().Tables(0)
    End Function

    ''' <summary>
    ''' Grava as tabelas de escaloes de preço introduzidos pelo utilizador.
    ''' </summary>
    Public Sub SaveTabelaEscaloes(ByVal lista As TabelaEscalaoPrecoCollection)
        ' Writes every row in the collection in one call.
        lista.BatchSave()
    End Sub

End Class
End Namespace
