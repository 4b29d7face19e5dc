' Extends Formando with a lookup of its FormandoEmAccao row inside a given project, joined through
' Accao.
Namespace DAL
Partial Public Class Formando
    Inherits SubSonic.ActiveRecord(Of Formando)

    ''' <summary>
    ''' Only the first match is returned, so at least one row must exist for the (0) index to
    ''' succeed.
    ''' </summary>
    Public Function LoadCursoForProjecto(proj As Projecto) As FormandoEmAccao
        Return DB.Select() _
                .From(FormandoEmAccao.Schema) _
                .InnerJoin(Accao.Pk_AccaoColumn, FormandoEmAccao.Fk_AccaoColumn) _
                .Where(Accao.Columns.Fk_Projecto).IsEqualTo(proj.Pk_Projecto) _
                .And(FormandoEmAccao.Columns.Fk_Formando).IsEqualTo(Pk_FormandoFSE) _
                .ExecuteAsCollection(Of FormandoEmAccaoCollection)()(0)
    End Function

End Class
End Namespace
