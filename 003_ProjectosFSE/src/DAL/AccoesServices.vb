' Reads and writes actions (Accao), their disciplines and student enrolments through SubSonic
' record objects, collections and query builders, and gathers per-class characterization from two
' external FSEService classes. Query methods either load a collection filtered by a foreign key or
' build a Select with IN lists or joins. Save methods load or receive a record and call Save or
' Delete on it. The class holds no fields, so calls are independent and can run in any order.
Option Explicit On
Option Strict On

Imports MilaLia.Core.Extensions
Imports InovarProfissionalDAL
Imports InovarProfissionalDAL.DAL
Imports InovarProfissionalDAL.DALDTOs
Imports InovarServices
Imports ProjectosFSE.DAL
Imports SubSonic
Namespace DAL

    Public Class AccoesServices

#Region "CONSULTA"

        ''' <summary>
        ''' Loads every action of the project and sorts it ascending by class designation before
        ''' returning it as a plain list. A project with no actions gives an empty list.
        ''' </summary>
        Public Function GetListaAccoesDoProjecto(idProj As Integer) As List(Of Accao)
            Dim accoes As AccaoCollection = New AccaoCollection().Where(Accao.Columns.Fk_Projecto, idProj).Load()
            accoes.Sort(Accao.Columns.DesignacaoTurma, True)
            Return accoes.GetList
        End Function

        ''' <summary>
        ''' Delegates to FormandosServices, so the lookup rule for a student's action in a project
        ''' lives there.
        ''' </summary>
        Public Function GetAccaoDoAlunoProj(FkAluno As Integer, PkProj As Integer) As Accao

            Return (New FormandosServices).GetAccaoDoFormando(FkAluno, PkProj)

        End Function

        ''' <summary>
        ''' Builds the action record from its primary key.
        ''' </summary>
        Public Function GetTurma(Fk_Accao As Integer) As Accao
            Return New Accao(Fk_Accao)
        End Function

        ''' <summary>
        ''' Same filter as GetListaAccoesDoProjecto, but the collection is returned without sorting.
        ''' </summary>
        Public Function GetTurmasDoProjecto(Pk_Projecto As Integer) As AccaoCollection
            Return New AccaoCollection().Where(Accao.Columns.Fk_Projecto, Pk_Projecto).Load()
        End Function

        ''' <summary>
        ''' The value passed as Pk_Curso is compared with the Fk_Accao column of the discipline
        ''' records.
        ''' </summary>
        Public Function GetAllDisciplina(Pk_Curso As Integer) As DisciplinaDaAccaoCollection
            Return New DisciplinaDaAccaoCollection().Where(DAL.DisciplinaDaAccao.Columns.Fk_Accao, Pk_Curso).Load()
        End Function

        ''' <summary>
        ''' Calls the professional-course service once per class id with the same semester bounds
        ''' and cut-off date, and appends each result in input order. For ids 7 and 9 the list holds
        ''' 7's rows, then 9's. An empty id list returns an empty list.
        ''' </summary>
        Public Function GetAllProf(ListaFk_Turma As IEnumerable(Of Integer), DataInicio1Semestre As DateTime, DataFim1Semestre As DateTime, DataInicio2Semestre As DateTime, DataFim2Semestre As DateTime, dataAte As DateTime) As List(Of InovarProfissionalDAL.DALDTOs.DTOFSEAccoesCaracterizacao)
            Dim nServicesProf = New InovarProfissionalDAL.DAL.FSEService()
            Dim retorno As New List(Of InovarProfissionalDAL.DALDTOs.DTOFSEAccoesCaracterizacao)
            For Each Fk_Turma As Integer In ListaFk_Turma
                Dim accoes = nServicesProf.FSE_Accoes_Caracterizacao(Fk_Turma, DataInicio1Semestre, DataFim1Semestre, DataInicio2Semestre, DataFim2Semestre, dataAte, "", True)
                retorno.AddRange(accoes)
            Next
            Return retorno


        End Function

        ''' <summary>
        ''' Follows the same per-class loop as GetAllProf, using the basic-education service, which
        ''' takes no cut-off date.
        ''' </summary>
        Public Function GetAllCEF(ListaFk_Turma As IEnumerable(Of Integer), DataInicio1Semestre As DateTime, DataFim1Semestre As DateTime, DataInicio2Semestre As DateTime, DataFim2Semestre As DateTime) As List(Of InovarServices.DALDTOs.DTOFSEAccoesCaracterizacao)
            Dim nServicesCEF = New InovarServices.EnsinoBasico.FSEService()
            Dim retorno As New List(Of InovarServices.DALDTOs.DTOFSEAccoesCaracterizacao)
            For Each Fk_Turma As Integer In ListaFk_Turma
                Dim accoes = nServicesCEF.FSE_Accoes_Caracterizacao(Fk_Turma, DataInicio1Semestre, DataFim1Semestre, DataInicio2Semestre, DataFim2Semestre)
                retorno.AddRange(accoes)
            Next
            Return retorno

        End Function


        ''' <summary>
        ''' Walks four tables, OfertaCurricular to DistribuicaoCurricular to MatrizCurricular to
        ''' ComponenteFormacao. Each step reduces the foreign keys of the previous rows to distinct
        ''' values before the next IN query. For example, offers 1 and 2 that share distribution 5
        ''' lead to a single lookup of 5.
        ''' </summary>
        Public Function GetListaComponenteFormacao(Lista As List(Of Integer)) As InovarProfissionalDAL.DAL.DistribuicaoCurricularCollection
            Dim ofertaCurricularCol = InovarProfissionalDAL.DAL.DB.Select().From(InovarProfissionalDAL.DAL.OfertaCurricular.Schema).Where(InovarProfissionalDAL.DAL.OfertaCurricular.Columns.Pk_OfertaCurricular).In(Lista).ExecuteAsCollection(Of InovarProfissionalDAL.DAL.OfertaCurricularCollection)()
            Dim DiscCur As IEnumerable(Of Integer) = MilaLia.Core.Extensions.Collections.Lists.Distinct(Of InovarProfissionalDAL.DAL.OfertaCurricular, Integer)(ofertaCurricularCol, InovarProfissionalDAL.DAL.OfertaCurricular.Columns.Fk_DistribuicaoCurricular)
            Dim ListaDistributed = InovarProfissionalDAL.DAL.DB.Select().From(InovarProfissionalDAL.DAL.DistribuicaoCurricular.Schema).Where(InovarProfissionalDAL.DAL.DistribuicaoCurricular.Columns.Pk_DistribuicaoCurricular).In(DiscCur).ExecuteAsCollection(Of InovarProfissionalDAL.DAL.DistribuicaoCurricularCollection)()
            Dim matrizCol As IEnumerable(Of Integer) = MilaLia.Core.Extensions.Collections.Lists.Distinct(Of InovarProfissionalDAL.DAL.DistribuicaoCurricular, Integer)(ListaDistributed, InovarProfissionalDAL.DAL.DistribuicaoCurricular.Columns.Fk_MatrizCurricular)
            Dim ListaMatriz = DB.Select().From(InovarProfissionalDAL.DAL.MatrizCurricular.Schema).Where(InovarProfissionalDAL.DAL.MatrizCurricular.Columns.Pk_MatrizCurricular).In(matrizCol).ExecuteAsCollection(Of InovarProfissionalDAL.DAL.MatrizCurricularCollection)()
            Dim ListaCompForm As IEnumerable(Of Integer) = MilaLia.Core.Extensions.Collections.Lists.Distinct(Of InovarProfissionalDAL.DAL.MatrizCurricular, Integer)(ListaMatriz, InovarProfissionalDAL.DAL.MatrizCurricular.Columns.Fk_ComponenteFormacao)
            Return InovarProfissionalDAL.DAL.DB.Select().From(InovarProfissionalDAL.DAL.ComponenteFormacao.Schema).Where(InovarProfissionalDAL.DAL.ComponenteFormacao.Columns.Pk_ComponenteFormacao).In(ListaCompForm).ExecuteAsCollection(Of InovarProfissionalDAL.DAL.DistribuicaoCurricularCollection)()

        End Function

        ''' <summary>
        ''' Loads the synchronisation record through the column/value constructor, matching
        ''' Fk_Projecto to the given project key.
        ''' </summary>
        Public Function GetDataActualizacaoMaisRecente(Pk_Projecto As Integer) As DataSincronizacao
            Return New DataSincronizacao(DataSincronizacao.Columns.Fk_Projecto, Pk_Projecto)
        End Function


        ''' <summary>
        ''' Joins project, action and enrolment, and keeps only active projects (Activo not 0) and
        ''' enrolments of this student. It returns the first row's action key, or 0 when nothing
        ''' matches. The query has no ordering, so if several active enrolments exist, whichever row
        ''' the database returns first wins.
        ''' </summary>
        Public Function GetIDAccaoDoAluno(idAluno As Integer) As Integer
            Dim query = DB.Select(Accao.Columns.Pk_Accao)
            query.From(Projecto.Schema).InnerJoin(Accao.Fk_ProjectoColumn, Projecto.Pk_ProjectoColumn).InnerJoin(FormandoEmAccao.Fk_AccaoColumn, Accao.Pk_AccaoColumn)
            query.Where(Projecto.Columns.Activo).IsNotEqualTo(0).And(FormandoEmAccao.Columns.Fk_Formando).IsEqualTo(idAluno)
            Dim dt As DataTable = query.ExecuteDataSet().Tables(0)
            If dt.Rows.Count = 0 Then Return 0
            Return CInt(dt.Rows(0)(Accao.Columns.Pk_Accao))
        End Function

#End Region

#Region "SAVE"
        ''' <summary>
        ''' Deletes by the discipline record's primary key.
        ''' </summary>
        Public Sub DeleteDisciplina(idDisciplina As Integer)
            DisciplinaDaAccao.Delete(idDisciplina)
        End Sub

        Public Sub SaveDisciplinaAccao(disc As DisciplinaDaAccao)
            disc.Save()
        End Sub

        Public Sub SaveAccao(accao As Accao)
            accao.Save()
        End Sub

        ''' <summary>
        ''' Loads the discipline by key, overwrites the approved normal and split hours and TP, then
        ''' saves. Other fields keep their stored values.
        ''' </summary>
        Public Sub SaveDisciplinaAccao(Pk_Disciplina As Integer, Normal As Double, Desd As Double, TP As String)
            Dim MD As New DisciplinaDaAccao(Pk_Disciplina)
            MD.DesdobradoAprovado = Desd
            MD.NormalAprovado = Normal
            MD.TP = TP
            MD.Save()

        End Sub


        ''' <summary>
        ''' Looks up the enrolment row that links this student to this action. If it is not found,
        ''' the method returns without doing anything. Otherwise only the first matching row is
        ''' deleted, by its own primary key.
        ''' </summary>
        Public Sub DeleteAlunoDaTurma(idFormando As Integer, idAcccao As Integer)
            Dim relTurmaAluno = DB.Select().From(FormandoEmAccao.Schema).Where(FormandoEmAccao.Columns.Fk_Accao).IsEqualTo(idAcccao).And(FormandoEmAccao.Columns.Fk_Formando).IsEqualTo(idFormando).ExecuteAsCollection(Of FormandoEmAccaoCollection)().FirstOrDefault()
            If relTurmaAluno Is Nothing OrElse relTurmaAluno.IsNew Then Return

            FormandoEmAccao.Delete(relTurmaAluno.Pk_FormandoEmAccao)
        End Sub

#End Region

    End Class
End Namespace
