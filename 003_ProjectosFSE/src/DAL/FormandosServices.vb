' Reads and writes Formando records, their FormandoEmAccao links to Accao rows, and the project's
' Documento data through SubSonic queries and collections. Project-level listings go from the
' project's Accao rows to their links and then to the Formando rows, and each trainee is paired
' with the first link and action found. GetDadosFormandos takes those FormandoView rows and
' resolves their lookup keys into readable text against lookup tables loaded once per call. Other
' methods fetch single links, check a trainee's document rows before deletion, and gather
' per-turma synchronisation data from the two FSEService classes.
Imports System.Data.SqlClient
Imports SubSonic
Imports ProjectosFSE.DAL
Imports ProjectosFSE.Dto
Imports Excel
Imports InovarDal.DALIDENT
Imports InovarServices.EnsinoBasico
Imports MilaLia.Core.Extensions
Imports MilaLia.Core.Extensions.Collections
Imports InovarProfissionalDAL.DAL

Namespace DAL
Public Class FormandosServices

    ''' <summary>
    ''' Persists the link through its own ActiveRecord Save, whether it is new or already loaded; no
    ''' other record is touched.
    ''' </summary>
    Public Sub SaveLigacaoFormando(ByVal ligacao As FormandoEmAccao)
        ligacao.Save()
    End Sub

    ''' <summary>
    ''' Removes only the Formando row by primary key; its FormandoEmAccao links and document rows
    ''' are not deleted here, so callers can use CheckApagarFormando first.
    ''' </summary>
    Public Sub DeleteFormando(ByVal idFormando As Integer)
        ActiveRecord(Of Formando).Delete(idFormando)
    End Sub


    ''' <summary>
    ''' The join to Accao lets the project filter apply to Accao.Fk_Projecto; if the trainee is
    ''' linked to several actions of the project only the first returned link is kept, and Nothing
    ''' comes back when there is none.
    ''' </summary>
    Public Function GetLigacaoTurma(ByVal idFormando As Integer, ByVal idProj As Integer) As FormandoEmAccao
        Return DB.Select().From(FormandoEmAccao.Schema).InnerJoin(Accao.Pk_AccaoColumn, FormandoEmAccao.Fk_AccaoColumn) _
            .Where(Accao.Columns.Fk_Projecto).IsEqualTo(idProj).And(FormandoEmAccao.Columns.Fk_Formando).IsEqualTo(idFormando) _
            .ExecuteAsCollection(Of FormandoEmAccaoCollection)().FirstOrDefault()
    End Function
    ''' <summary>
    ''' Reads the IdentAluno row whose Pk_IdentAluno equals the id, from the InovarDal
    ''' identification data rather than the Formando table.
    ''' </summary>
    Public Function GetNIBAlunoIdent(ByVal idAluno As Integer) As String
        Return New IdentAluno(IdentAluno.Columns.Pk_IdentAluno, idAluno).Nib
    End Function

    ''' <summary>
    ''' Maps a MISI nationality key to its FSE key through the LigacaoNacionalidades row found by
    ''' Fk_NacionalidadesMISI.
    ''' </summary>
    Public Function GetNacionalidadeFSELigacao(ByVal Fk_Nacionalidade As Integer) As Integer
        Dim nac As LigacaoNacionalidades = New LigacaoNacionalidades(LigacaoNacionalidades.Columns.Fk_NacionalidadesMISI, Fk_Nacionalidade)
        If (nac Is Nothing) Then
            Return 0
        End If

        Return (nac.Fk_NacionalidadeFSE)
    End Function


    Public Function GetCodigoPostal(ByVal Pk_Codigo As Integer) As String
        Dim cod As New T_Codigos_Postai(Pk_Codigo)
        ' Codigo 4700, CP3 123 and Localidade L give "4700-123  L", with two spaces before the
        ' locality.
        Return (cod.Codigo & "-" & cod.CP3 & "  " & cod.Localidade)
    End Function

    Public Function GetDocumentosDoProjecto(ByVal Pk_Projecto As Integer) As DocumentoCollection
        Return (New DocumentoCollection()).Where(Documento.Columns.Fk_Projecto, Pk_Projecto).Load()
    End Function

    ''' <summary>
    ''' Four loads in sequence: the project's actions, their links, the linked trainees, then an
    ''' in-memory pairing of each trainee with a link and action.
    ''' </summary>
    Public Function GetFormandosDoProjecto(ByVal projecto As Projecto) As List(Of FormandoView)


        Dim lst As List(Of Accao) = (New AccaoCollection()).Where(Accao.Columns.Fk_Projecto, projecto.Pk_Projecto).Load().GetList()

        ' The distinct Pk_Accao values become the IN list for the link query, so only links to
        ' this project's actions are read.
        Dim lstTurmas As IEnumerable(Of Integer) = lst.Distinct(Of Integer)(Accao.Columns.Pk_Accao)

        Dim lstFormandosEmAccao As List(Of FormandoEmAccao) = DB.Select().From(FormandoEmAccao.Schema).Where(FormandoEmAccao.Columns.Fk_Accao).In(lstTurmas).ExecuteAsCollection(Of FormandoEmAccaoCollection)().ToList()


        ' A trainee linked to several actions appears once here, so the project list has one row
        ' per trainee.
        Dim alu As IEnumerable(Of Integer) = lstFormandosEmAccao.Distinct(Of Integer)(FormandoEmAccao.Columns.Fk_Formando)


        Dim formandos As FormandoCollection = DB.Select().From(Formando.Schema).Where(Formando.Columns.Pk_FormandoFSE).In(alu).ExecuteAsCollection(Of FormandoCollection)()

        Dim lstDTO As New List(Of FormandoView)

        For Each formandoAtual As Formando In formandos
            ' Every trainee came from these links, so the search always finds a link; with several
            ' links, the first in list order decides which turma is shown.
            Dim fa As FormandoEmAccao = lstFormandosEmAccao.Find(Function(x) x.Fk_Formando = formandoAtual.Pk_FormandoFSE)

            ' The link's Fk_Accao came from lstTurmas, so the matching action is always in lst.
            Dim turma As Accao = lst.Find(Function(c) c.Pk_Accao = fa.Fk_Accao)
            ' Arguments are positional and must follow the FormandoView constructor order;
            ' Residencia fills the address slot that GetDadosFormandos later reads as Morada.
            lstDTO.Add(New FormandoView(formandoAtual.Pk_FormandoFSE, formandoAtual.Processo, formandoAtual.Nome, turma.DesignacaoTurma, _
                                            turma.NumeroCurso, turma.NumeroAccao, formandoAtual.Fk_TipoDocumentoIdentificacao, formandoAtual.NumeroDocumentoIdentificacao, formandoAtual.DataNascimento, formandoAtual.Sexo, formandoAtual.Fk_Nacionalidade, formandoAtual.Fk_EscalaoRendimento, formandoAtual.AbrangidoASE, formandoAtual.Residencia, formandoAtual.CodigoPostal, formandoAtual.Fk_Habilitacoes, formandoAtual.Fk_SituacaoEmprego, formandoAtual.Fk_SituacaoFormando, formandoAtual.Telefone, formandoAtual.Financiado))
        Next

        Return lstDTO


    End Function

    ''' <summary>
    ''' Each lookup table is loaded in full once and then searched in memory for every trainee, so
    ''' the number of queries does not grow with the list. An unmatched key gives an empty string
    ''' rather than an error. An empty input returns Nothing, not an empty list.
    ''' </summary>
    Public Function GetDadosFormandos(ByVal formandos As List(Of FormandoView), ByVal TemProfissional As Boolean, ByVal Medida As Integer) As List(Of DadosFormandoView)
        Dim lstDadosFormando As New List(Of DadosFormandoView)
        Dim lstNacionalidades As List(Of Nacionalidade) = (New NacionalidadeCollection()).Load().GetList()
        Dim lstTipoDocIdentif As List(Of TipoDocumentoIdentificacao) = (New TipoDocumentoIdentificacaoCollection()).Load().GetList()

        Dim lsthabilitacoes As List(Of Habilitacoes) = (New HabilitacoesCollection()).Load().GetList()

        Dim lstEscalaoRendimento As List(Of EscalaoRendimento) = (New EscalaoRendimentoCollection()).Load().GetList()

        Dim lstSituacaoEmprego As List(Of SituacaoEmprego) = (New SituacaoEmpregoCollection()).Load().GetList()
        Dim lstSituacaoFormando As List(Of SituacaoFormando) = (New SituacaoFormandoCollection()).Load().GetList()

        If formandos.Count = 0 Then
            Return Nothing
        End If
        For Each formando As FormandoView In formandos

            ' The boolean becomes the display text "Sim" or "Não".
            Dim abrangidoASE As String = "Sim"
            If formando.AbrangidoASE = False Then
                abrangidoASE = "Não"
            End If

            Dim TipoDoc As TipoDocumentoIdentificacao = lstTipoDocIdentif.Find(Function(x) x.Pk_TipoDocumentoIdentificacao = formando.TipoDocIdentificacao)

            Dim Hab As Habilitacoes = lsthabilitacoes.Find(Function(x) x.Pk_Habilitacoes = formando.Habilitacoes)

            ' Unlike the other lookups, the income bracket is matched on CodigoFSE rather than on
            ' a primary key.
            Dim EscalaoRend As EscalaoRendimento = lstEscalaoRendimento.Find(Function(x) x.CodigoFSE = formando.EscalaoRendimento)
            Dim Nac As Nacionalidade = lstNacionalidades.Find(Function(x) x.Pk_Nacionalidade = formando.Nacionalidade)
            Dim SitEmprego As SituacaoEmprego = lstSituacaoEmprego.Find(Function(x) x.Pk_SituacaoEmprego = formando.SituacaoEmprego)
            Dim SitFormando As SituacaoFormando = lstSituacaoFormando.Find(Function(x) x.Pk_SituacaoFormando = formando.SituacaoFormando)

            Dim area As String = ""
            Dim NomeNac As String = ""
            ' The nationality name comes from a Nacionalidade loaded by key, a separate read for
            ' each trainee.
            Dim Nacio As New Nacionalidade(formando.Nacionalidade)
            If Not Nacio Is Nothing Then
                NomeNac = Nacio.Designacao
            End If

            Dim TipoDocIdentif As String = ""
            Dim Habilit As String = ""

            Dim escalaoRendimentoDesc As String = ""
            Dim situacaoFormandoDesc As String = ""

            Dim situacaoEmpregoDesc As String = ""
            If Not TipoDoc Is Nothing Then
                TipoDocIdentif = TipoDoc.Designacao
            End If

            If Not Hab Is Nothing Then
                Habilit = Hab.Designacao
            End If

            If Not EscalaoRend Is Nothing Then
                ' A code 3 with designation D gives "3 - D"; employment and trainee status use the
                ' same format.
                escalaoRendimentoDesc = EscalaoRend.CodigoFSE & " - " & EscalaoRend.Designacao
            End If

            If Not SitFormando Is Nothing Then
                situacaoFormandoDesc = SitFormando.CodigoFSE & " - " & SitFormando.Designacao
            End If
            If Not SitEmprego Is Nothing Then
                situacaoEmpregoDesc = SitEmprego.CodigoFSE & " - " & SitEmprego.Designacao
            End If
            ' Positional arguments must follow the DadosFormandoView constructor; the trainee id
            ' and Financiado go last.
            Dim dadosFormando As New DadosFormandoView(formando.Processo, formando.Nome, formando.Turma, formando.NumeroCurso, formando.NumeroAccao, NomeNac, TipoDocIdentif, formando.NumeroDocIdentificacao, formando.DataNascimento, formando.Sexo, formando.Morada, formando.CodigoPostal, formando.Telefone, Habilit, abrangidoASE, situacaoEmpregoDesc, situacaoFormandoDesc, escalaoRendimentoDesc, formando.idFormando, formando.Financiado)

            lstDadosFormando.Add(dadosFormando)
        Next

        Return lstDadosFormando

    End Function

    ''' <summary>
    ''' The Pk_Curso argument filters links by Fk_Accao, so it must be an action key. The method
    ''' returns one row per distinct trainee, with hours and days per semester from that trainee's
    ''' link.
    ''' </summary>
    Public Function GetFormandosDoCurso(ByVal Pk_Curso As Integer) As List(Of DadosFormandoAccao)
        Dim lst As List(Of FormandoEmAccao) = (New FormandoEmAccaoCollection()).Where(FormandoEmAccao.Columns.Fk_Accao, Pk_Curso).Load().ToList()

        Dim alu As IEnumerable(Of Integer) = lst.Distinct(FormandoEmAccao.Columns.Fk_Formando)


        Dim formandos As FormandoCollection = DB.Select().From(Formando.Schema).Where(Formando.Columns.Pk_FormandoFSE).In(alu).ExecuteAsCollection(Of FormandoCollection)()

        Dim lstDTO As New List(Of DadosFormandoAccao)
        Dim lstSituacoes As List(Of SituacaoFormando) = (New SituacaoFormandoCollection).Load.ToList
        For Each formandoAtual As Formando In formandos
            ' The trainee set comes from lst, so a link is always found; if there are duplicate
            ' links, the first one supplies the hours.
            Dim fa As FormandoEmAccao = lst.Find(Function(x) x.Fk_Formando = formandoAtual.Pk_FormandoFSE)

            Dim SitFormando As SituacaoFormando = lstSituacoes.Find(Function(x) x.Pk_SituacaoFormando = formandoAtual.Fk_SituacaoFormando)
            ' A Fk_SituacaoFormando with no matching SituacaoFormando row leaves the status empty.
            Dim SituacaoAluno As String = ""
            If Not SitFormando Is Nothing Then
                SituacaoAluno = SitFormando.Designacao
            End If
            ' Semester 1 to 3 figures come first, then totals, process number and
            ' Fk_SituacaoMatricula, and the semester 4 figures last, as the DadosFormandoView
            ' constructor expects.
            lstDTO.Add(New DadosFormandoAccao(formandoAtual.Pk_FormandoFSE, SituacaoAluno, formandoAtual.Nome, _
                                              fa.HorasSala1Semestre, fa.HorasFCT1Semestre, fa.DiasSala1Semestre, fa.DiasFCT1Semestre,
                                              fa.HorasSala2Semestre, fa.HorasFCT2Semestre, fa.DiasSala2Semestre, fa.DiasFCT2Semestre,
                                              fa.HorasSala3Semestre, fa.HorasFCT3Semestre, fa.DiasSala3Semestre, fa.DiasFCT3Semestre, fa.TotalHoras, fa.TotalDias, formandoAtual.Processo, formandoAtual.Fk_SituacaoMatricula, _
                                              fa.HorasSala4Semestre, fa.HorasFCT4Semestre, fa.DiasSala4Semestre, fa.DiasFCT4Semestre))
        Next

        Return lstDTO

    End Function

    ''' <summary>
    ''' A single link query covers every action of the project. When several links match,
    ''' ExecuteSingle keeps one, and the Accao is then reloaded by its key; Nothing means the
    ''' trainee has no action in the project.
    ''' </summary>
    Public Function GetAccaoDoFormando(ByVal Pk_Formando As Integer, ByVal Fk_Projecto As Integer) As Accao
        Dim cur As AccaoCollection = (New AccaoCollection()).Where(Accao.Columns.Fk_Projecto, Fk_Projecto).Load()
        Dim lstAccoes As IEnumerable(Of Integer) = cur.Distinct(Of Integer)(Accao.Columns.Pk_Accao)

        Dim lig As FormandoEmAccao = DB.Select().From(FormandoEmAccao.Schema).Where(FormandoEmAccao.Columns.Fk_Formando).IsEqualTo(Pk_Formando).And(FormandoEmAccao.Columns.Fk_Accao).In(lstAccoes).ExecuteSingle(Of FormandoEmAccao)()

        If lig Is Nothing Then
            Return Nothing
        Else
            Return New Accao(Accao.Columns.Pk_Accao, lig.Fk_Accao)
        End If
    End Function

    ''' <summary>
    ''' Exact lookup of the link for one action and one trainee; GetAccaoDoFormando tests the same
    ''' kind of ExecuteSingle result against Nothing for the no-row case.
    ''' </summary>
    Public Function GetLigacaoAccaoFormando(ByVal Fk_Accao As Integer, ByVal Fk_Aluno As Integer) As FormandoEmAccao

        Return DB.Select().From(FormandoEmAccao.Schema).Where(FormandoEmAccao.Columns.Fk_Accao).IsEqualTo(Fk_Accao).And(FormandoEmAccao.Columns.Fk_Formando).IsEqualTo(Fk_Aluno).ExecuteSingle(Of FormandoEmAccao)()
    End Function
    ''' <summary>
    ''' Queries through InovarDal.DALIDENT.DB rather than the project DB, matching NumeroProcesso as
    ''' a string.
    ''' </summary>
    Public Function GetIdentificacaoAlunoPorProcesso(ByVal NumProcesso As String) As IdentAluno

        Return InovarDal.DALIDENT.DB.Select().From(IdentAluno.Schema).Where(IdentAluno.Columns.NumeroProcesso).IsEqualTo(NumProcesso).ExecuteSingle(Of IdentAluno)()
    End Function

    ''' <summary>
    ''' One EnsinoBasico FSEService is reused for every turma, and the results are concatenated into
    ''' one flat list, so the turma each row came from is not kept separately.
    ''' </summary>
    Public Function DadosSincCEF(ByVal ListaFk_Turma As IEnumerable(Of Integer)) As List(Of InovarServices.DALDTOs.DTOFSEAccoesFormandos)
        Dim f As InovarServices.EnsinoBasico.FSEService = New InovarServices.EnsinoBasico.FSEService
        Dim lst As New List(Of InovarServices.DALDTOs.DTOFSEAccoesFormandos)
        For Each l In ListaFk_Turma
            Dim lstf As List(Of InovarServices.DALDTOs.DTOFSEAccoesFormandos) = f.FSE_Accoes_Formandos(l)
            lst.AddRange(lstf)
        Next
        Return lst
    End Function
    ''' <summary>
    ''' Unlike DadosSincCEF, the results are keyed by turma id, with a new profissional FSEService
    ''' per turma. The date and the three flags are passed unchanged to each call; a repeated id
    ''' overwrites its earlier entry.
    ''' </summary>
    Public Function DadosSinc(ByVal ListaFk_Turma As IEnumerable(Of Integer), ByVal dataAte As Date, ByVal incluirFaltasRecuperadas As Boolean, ByVal incluirFCT As Boolean, ByVal recuperacaoPelaDataDaFalta As Boolean) As Dictionary(Of Integer, List(Of InovarProfissionalDAL.DALDTOs.DTOFSEAccoesFormandos))
        Dim fse As InovarProfissionalDAL.DAL.FSEService
        Dim lstRes As New Dictionary(Of Integer, List(Of InovarProfissionalDAL.DALDTOs.DTOFSEAccoesFormandos))
        For Each l In ListaFk_Turma
            fse = New InovarProfissionalDAL.DAL.FSEService
            Dim s As List(Of InovarProfissionalDAL.DALDTOs.DTOFSEAccoesFormandos) = fse.FSE_Accoes_Formandos(l, dataAte, incluirFaltasRecuperadas, "", incluirFCT, recuperacaoPelaDataDaFalta)
            lstRes(l) = s
        Next

        Return lstRes
    End Function

    ''' <summary>
    ''' Only document rows belonging to the active project's Documento records count, so rows under
    ''' other projects do not block deletion.
    ''' </summary>
    Public Function CheckApagarFormando(ByVal Pk_Formando As Integer, ByVal Pk_ProjectoActivo As Integer) As Boolean

        Dim lstDoc As DocumentoCollection = (New DocumentoCollection()).Where(Documento.Columns.Fk_Projecto, Pk_ProjectoActivo).Load()
        Dim lst As IEnumerable(Of Integer) = lstDoc.Distinct(Of Integer)(Documento.Columns.Pk_Documento)

        Dim doc1 As DocumentoFormandoAlimentacaoCollection = DB.Select().From(DocumentoFormandoAlimentacao.Schema).Where(DocumentoFormandoAlimentacao.Columns.Fk_Formando).IsEqualTo(Pk_Formando).And(DocumentoFormandoAlimentacao.Columns.Fk_Documento).In(lst).ExecuteAsCollection(Of DocumentoFormandoAlimentacaoCollection)()

        Dim doc2 As DocumentoFormandoTransportesCollection = DB.Select().From(DocumentoFormandoTransportes.Schema).Where(DocumentoFormandoTransportes.Columns.Fk_Formando).IsEqualTo(Pk_Formando).And(DocumentoFormandoTransportes.Columns.Fk_Documento).In(lst).ExecuteAsCollection(Of DocumentoFormandoTransportesCollection)()

        Dim doc3 As DocumentoFormandoBolsaCollection = DB.Select().From(DocumentoFormandoBolsa.Schema).Where(DocumentoFormandoBolsa.Columns.Fk_Formando).IsEqualTo(Pk_Formando).And(DocumentoFormandoBolsa.Columns.Fk_Documento).In(lst).ExecuteAsCollection(Of DocumentoFormandoBolsaCollection)()

        ' The answer is True only when all three counts are zero; counts of 0, 1 and 0, for
        ' example, give False.
        If doc1.Count = 0 And doc2.Count = 0 And doc3.Count = 0 Then
            Return True
        Else
            Return False
        End If



    End Function


End Class


End Namespace
