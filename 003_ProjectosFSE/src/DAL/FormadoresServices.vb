' Manages trainers (Formador) and their links to a project's courses or classes (FormadorEmAccao).
' Most lookups walk the same chain: the project's Accao rows give the Accao ids, their
' FormadorEmAccao links give distinct trainer ids, and those ids select the Formador rows. Some
' lookups then filter on Fk_Vinculo: 1 for trainers taken from staff records, which is what
' GetFormadorInfoPessoal sets, and 2 for independent ones. Other methods save hours and links,
' fetch per-class trainer hours from external services for synchronisation, and delete a trainer
' together with its links.
Imports ProjectosFSE.Dto
Imports ProjectosFSE.Services.Projectos
Imports MilaLia
Imports MilaLia.Core
Imports MilaLia.Core.Extensions.Collections
Imports MilaLia.Data
Imports SubSonic

Namespace DAL
Public Class FormadoresServices

    ''' <summary>
    ''' Reads the staff record by Numproc and maps it onto a new, unsaved Formador. Country, vinculo
    ''' 1 and Independente = False are fixed values, and the caller has to save the result.
    ''' </summary>
    Public Function GetFormadorInfoPessoal(numProc As Integer) As Formador
        Dim pessoal As New InovarDal.DALPESSOAL.Pessoal(InovarDal.DALPESSOAL.Pessoal.Columns.Numproc, numProc)

        Dim f As New Formador
        f.Nome = pessoal.Nome
        f.NumeroDocumentoIdentificacao = pessoal.NumeroIdentificacao
        f.NIF = pessoal.Cf
        f.NumeroProcesso = pessoal.Numproc
        f.Morada = pessoal.Morada
        f.Email = pessoal.Email
        f.Telefone = pessoal.Telemovel
        f.Pais = "Portugal"
        f.Fk_Vinculo = 1
        f.Independente = False
        Return f
    End Function

    Public Function GetFormador(Pk_Formador As Integer) As Formador
        Return New Formador(Pk_Formador)
    End Function


    ''' <summary>
    ''' retorna os formadores que pertencem ao projecto e que serão formadores independentes 
    ''' </summary>
    Public Function GetFormadoresParaDocumentosEventuais(Fk_Projecto As Integer) As FormadorCollection

        Dim ListaAcoes As AccaoCollection = New AccaoCollection().Where(Accao.Columns.Fk_Projecto, Fk_Projecto).Load()

        Dim listaAccoesID = ListaAcoes.Distinct(Accao.Columns.Pk_Accao)

        ' Passes the distinct Accao ids to an IN filter to get every trainer link of the project.
        Dim FormadoresEmAccao As FormadorEmAccaoCollection = DB.Select.From(FormadorEmAccao.Schema).Where(FormadorEmAccao.Columns.Fk_Accao).In(listaAccoesID).ExecuteAsCollection(Of FormadorEmAccaoCollection)()
        Dim ListaIdFormadores = FormadoresEmAccao.Distinct(FormadorEmAccao.Columns.Fk_Formador)

        ' Fk_Vinculo = 2 keeps only independent trainers; GetFormadoresParaDocumentoImputacoes
        ' uses 1 on the same chain.
        Dim ListaFormadoresIndependentes As FormadorCollection = DB.Select.From(Formador.Schema).Where(Formador.Columns.Pk_Formador).In(ListaIdFormadores).And(Formador.Columns.Fk_Vinculo).IsEqualTo(2).ExecuteAsCollection(Of FormadorCollection)()

        Return ListaFormadoresIndependentes
    End Function

    ''' <summary>
    ''' retorna os formadores que pertencam ao projecto e inseridos em pessoal
    ''' </summary>
    Public Function GetFormadoresParaDocumentoImputacoes(Fk_Projecto As Integer) As FormadorCollection

        Dim ListaAcoes As AccaoCollection = New AccaoCollection().Where(Accao.Columns.Fk_Projecto, Fk_Projecto).Load()

        Dim listaAccoesID = ListaAcoes.Distinct(Accao.Columns.Pk_Accao)

        Dim FormadoresEmAccao As FormadorEmAccaoCollection = DB.Select.From(FormadorEmAccao.Schema).Where(FormadorEmAccao.Columns.Fk_Accao).In(listaAccoesID).ExecuteAsCollection(Of FormadorEmAccaoCollection)()
        Dim ListaIdFormadores = FormadoresEmAccao.Distinct(FormadorEmAccao.Columns.Fk_Formador)

        Dim ListaFormadoresInovar As FormadorCollection = DB.Select.From(Formador.Schema).Where(Formador.Columns.Pk_Formador).In(ListaIdFormadores).And(Formador.Columns.Fk_Vinculo).IsEqualTo(1).ExecuteAsCollection(Of FormadorCollection)()

        Return ListaFormadoresInovar
    End Function

    ''' <summary>
    ''' Same chain with no vinculo filter. Every trainer of the project becomes a FormadorView.
    ''' </summary>
    Public Function GetListaFormadoresDoProjecto(ByVal projecto As Projecto) As List(Of FormadorView)

        Dim ListaAcoes As AccaoCollection = New AccaoCollection().Where(Accao.Columns.Fk_Projecto, projecto.Pk_Projecto).Load()

        Dim listaAccoesID = ListaAcoes.Distinct(Accao.Columns.Pk_Accao)

        Dim FormadoresEmAccao As FormadorEmAccaoCollection = DB.Select.From(FormadorEmAccao.Schema).Where(FormadorEmAccao.Columns.Fk_Accao).In(listaAccoesID).ExecuteAsCollection(Of FormadorEmAccaoCollection)()
        Dim ListaIdFormadores = FormadoresEmAccao.Distinct(FormadorEmAccao.Columns.Fk_Formador)

        Dim ListaFormadores As FormadorCollection = DB.Select.From(Formador.Schema).Where(Formador.Columns.Pk_Formador).In(ListaIdFormadores).ExecuteAsCollection(Of FormadorCollection)()

        Dim ListaFormadoresMarcacao As List(Of FormadorView) = New List(Of FormadorView)
        Dim Proc As Integer
        For Each reg In ListaFormadores
            ' Proc is declared outside the loop, so every branch sets it. An empty or non-numeric
            ' process number becomes 0, e.g. "A12" gives 0 and "345" gives 345.
            If reg.NumeroProcesso = "" Then
                Proc = 0
            ElseIf Not Integer.TryParse(reg.NumeroProcesso, Proc) Then
                Proc = 0
            End If
            ListaFormadoresMarcacao.Add(New FormadorView(reg.Pk_Formador, Proc, reg.Nome, reg.NumeroDocumentoIdentificacao, reg.NIF, reg.Tipo, reg.Independente, reg.Fk_Vinculo, reg.NumeroCAP, reg.ValidadeCAP, reg.Morada, reg.CodigoPostal, reg.Telefone, reg.Pais, reg.Email))

        Next

        Return ListaFormadoresMarcacao
    End Function


    ''' <summary>
    ''' Pk_Curso is matched against FormadorEmAccao.Fk_Accao. One entry is returned per link row,
    ''' not per distinct trainer.
    ''' </summary>
    Public Function GetListaFormadoresDoCurso(ByVal Pk_Curso As Integer) As List(Of DadosFormadorAccao)
        Dim ListaFormadoresCurso As New List(Of DadosFormadorAccao)
        Dim ListaFormadorAccao As FormadorEmAccaoCollection = New FormadorEmAccaoCollection().Where(FormadorEmAccao.Columns.Fk_Accao, Pk_Curso).Load
        Dim ListaIDFormadores = ListaFormadorAccao.Distinct(FormadorEmAccao.Columns.Fk_Formador)

        Dim listaF As List(Of Formador) = DB.Select.From(Formador.Schema).Where(Formador.Columns.Pk_Formador).In(ListaIDFormadores).ExecuteAsCollection(Of FormadorCollection).ToList
        Dim IdFormador As Integer
        Dim nomeFormador As String
        Dim objFormador As Formador


        For Each regFormadorAccao As FormadorEmAccao In ListaFormadorAccao

            IdFormador = 0
            nomeFormador = ""
            ' A link whose trainer is not in the loaded list still yields an entry, with id 0 and
            ' an empty name.
            objFormador = listaF.Find(Function(x) x.Pk_Formador = regFormadorAccao.Fk_Formador)
            If objFormador IsNot Nothing Then
                IdFormador = objFormador.Pk_Formador
                nomeFormador = objFormador.Nome
            End If

            ' The 4th-semester hours are passed last, after the totals, matching the constructor's
            ' argument order.
            ListaFormadoresCurso.Add(New DadosFormadorAccao(IdFormador, nomeFormador, regFormadorAccao.HorasSala1Semestre, regFormadorAccao.HorasFCT1Semestre, regFormadorAccao.HorasSala2Semestre, regFormadorAccao.HorasFCT2Semestre, regFormadorAccao.HorasSala3Semestre, regFormadorAccao.HorasFCT3Semestre, regFormadorAccao.TotalSala, regFormadorAccao.TotalFCT, regFormadorAccao.HorasSala4Semestre, regFormadorAccao.HorasFCT4Semestre))
        Next

        Return ListaFormadoresCurso
    End Function


    ''' <summary>
    ''' Two columns, Pk_Accao and DesignacaoTurma, for every Accao of the project.
    ''' </summary>
    Public Function GetDTTurmasDoProjectoParaUtilizador(ByVal idProj As Integer) As DataTable
        Return DB.Select(Accao.Columns.Pk_Accao, Accao.Columns.DesignacaoTurma).From(Accao.Schema).Where(Accao.Columns.Fk_Projecto).IsEqualTo(idProj).ExecuteDataSet.Tables(0)
    End Function

    Public Function GetFormadorPorProcesso(ByVal proc As Integer) As Formador
        ' Loads the trainer whose NumeroProcesso column equals proc.
        Return New Formador(Formador.Columns.NumeroProcesso, proc)
    End Function

    ''' <summary>
    ''' The link for fkAccao and reg.idFormador must already exist, because the code uses it
    ''' directly. Only semesters 1 to 3 and the two totals are overwritten; the 4th-semester hours
    ''' keep their stored values.
    ''' </summary>
    Public Sub SaveAlteracoesHorasFormador(ByVal reg As DadosFormadorAccao, ByVal fkAccao As Integer)
        Dim ligacao As FormadorEmAccao = DB.Select.From(FormadorEmAccao.Schema).Where(FormadorEmAccao.Columns.Fk_Accao).IsEqualTo(fkAccao).And(FormadorEmAccao.Columns.Fk_Formador).IsEqualTo(reg.idFormador).ExecuteAsCollection(Of FormadorEmAccaoCollection).FirstOrDefault
        ligacao.HorasFCT1Semestre = reg.horasFctAno1
        ligacao.HorasFCT2Semestre = reg.horasFctAno2
        ligacao.HorasFCT3Semestre = reg.horasFctAno3

        ligacao.HorasSala1Semestre = reg.horasSalaAno1
        ligacao.HorasSala2Semestre = reg.horasSalaAno2
        ligacao.HorasSala3Semestre = reg.horasSalaAno3

        ligacao.TotalFCT = reg.horasFctTotal
        ligacao.TotalSala = reg.horasSalaTotal


        ligacao.Save()
    End Sub

    Public Sub SaveFormador(ByVal formador As Formador)
        formador.Save()
    End Sub

    ''' <summary>
    ''' All links in the collection are written in one batch.
    ''' </summary>
    Public Sub SaveLigacoesFormadorTurma(ByVal ligacoes As FormadorEmAccaoCollection)
        ligacoes.BatchSave()
    End Sub


    ''' <summary>
    ''' Dados para o sincronizador
    ''' </summary>
    Public Function DadosSinc(ByVal ListaFk_Turma As IEnumerable(Of Integer), ByVal DataInicio1Semestre As Date, ByVal DataFim1Semestre As Date, ByVal DataInicio2Semestre As Date, ByVal DataFim2Semestre As Date, dataAte As Date) As List(Of DTOFormadoresSincronizacao)
        Dim ListaRetorno As New List(Of DTOFormadoresSincronizacao)
        Dim AAct As New InovarProfissionalDAL.DAL.ActualizacaoService
        For Each fktur In ListaFk_Turma
            Dim LRet = (New InovarProfissionalDAL.DAL.FSEService).FSE_Accoes_Formadores(fktur, DataInicio1Semestre, DataFim1Semestre, DataInicio2Semestre, DataFim2Semestre, dataAte, "")
            For Each dto As InovarProfissionalDAL.DALDTOs.DTOFSEAccoesFormadores In LRet
                ' The January–July and September–December hours map to the DTO in this order: FCT
                ' JanJul, FCT SetDez, Sala JanJul, Sala SetDez, then the FCT and Sala totals.
                ListaRetorno.Add(New DTOFormadoresSincronizacao(dto.FK_Professor, dto.Nome_Professor, fktur, dto.HorasFCT_JanJul, dto.HorasFCT_SetDez, dto.HorasSala_JanJul, dto.HorasSala_SetDez, dto.TotalHoras_FCT, dto.TotalHoras_Sala))
            Next
        Next
        Return ListaRetorno
    End Function

    ''' <summary>
    ''' Dados para o sincronizador CEF
    ''' </summary>
    Public Function DadosSincCEF(ByVal ListaFk_Turma As IEnumerable(Of Integer), ByVal DataInicio1Semestre As Date, ByVal DataFim1Semestre As Date, ByVal DataInicio2Semestre As Date, ByVal DataFim2Semestre As Date) As List(Of InovarServices.DALDTOs.DTOFSEAccoesFormadores)
        Dim ListaRetorno As New List(Of InovarServices.DALDTOs.DTOFSEAccoesFormadores)
        For Each fktur In ListaFk_Turma
            Dim LRet = (New InovarServices.EnsinoBasico.FSEService).FSE_Accoes_Formadores(fktur, DataInicio1Semestre, DataFim1Semestre, DataInicio2Semestre, DataFim2Semestre)
            ListaRetorno.AddRange(LRet)
        Next
        Return ListaRetorno
    End Function


    ''' <summary>
    ''' Links are deleted before the trainer, so no FormadorEmAccao row is left referring to a
    ''' removed Formador.
    ''' </summary>
    Public Sub DeleteFormador(ByVal idFormador As Integer)
        ActiveRecord(Of FormadorEmAccao).Delete(FormadorEmAccao.Columns.Fk_Formador, idFormador)
        ActiveRecord(Of Formador).Delete(idFormador)
    End Sub

End Class
End Namespace
