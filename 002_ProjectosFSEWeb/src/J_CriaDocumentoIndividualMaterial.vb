' Captures the total of a trainee's study-material grant for the active project and saves it as a
' trainee document, optionally recording it in the accounting program first. The host sets the
' rubric flag, the month and period, and the trainee, then calls PopulateForm. For an existing
' document it calls PreencheDadosMaterialEstudo afterwards, because PopulateForm replaces the
' loaded document and is the only place that sets the project and the saved callback. Saving runs
' BadDataOn, then one dialog path chosen by whether accounting is on and whether the document is
' being edited. Each path ends in GravaSimples, which stores the document and hands its key to the
' callback.
Imports ContabilidadeDAL.DAL
Imports ContabilidadeDAL.DALDTOs
Imports ProjectosFSE.DAL
Imports System
Imports ProjectosFSE.DAL.DocumentosFormandoServices
Imports ProjectosFSE.Domain.DAL
Imports ProjectosFSE.Domain
Imports ProjectosFSE.Domain.Factorys
Imports MilaLia.Core.Web.Style

Partial Public Class J_CriaDocumentoIndividualMaterial
    Inherits Gizmox.WebGUI.Forms.UserControl
    ''' <summary>
    ''' Called by GravaSimples with the key of the saved general document.
    ''' </summary>
    Private mySavedAction As Action(Of Integer)

    Private sDocFormando As New DocumentosFormandoServices
    Private sContab As New FSEService

    Private myProjecto As Projecto

    Private myDocumentoGeral As Documento
    ''' <summary>
    ''' Key of the trainee-side record; it stays 0 for a new document and is set only by
    ''' PreencheDadosMaterialEstudo.
    ''' </summary>
    Private myPkDocumentoFormando As Int32
    Private myFkRubrica As Int32 = 1
    Private myAplicaRubrica5 As Boolean
    ''' <summary>
    ''' Set only by PreencheDadosMaterialEstudo; it decides which save path btnGuardar takes.
    ''' </summary>
    Private EstaEditar As Boolean = False

    Private myMes As Integer
    Private myAluno As Domain.DAL.Formando
    Private myDataInicio As Date

    Private myDataFim As Date
    ''' <summary>
    ''' Filled only on the path without accounting; the other paths save with Nothing here.
    ''' </summary>
    Private myInfo As InfoComplementarDocGeral = Nothing


    Public Sub SetRubrica(aplicaRubrica5 As Boolean)
        myAplicaRubrica5 = aplicaRubrica5

    End Sub

    Public Sub SetDatas(mes As Integer, inicio As Date, fim As Date)
        myMes = mes
        myDataInicio = inicio
        myDataFim = fim
    End Sub

    Public Sub AlunoEscolhido(formando As Domain.DAL.Formando)
        myAluno = formando
    End Sub


    Public Sub PopulateForm(savedAction As Action(Of Int32), idSubRubrica As Int32)
        Styler.ForceApply(Me)
        myFkRubrica = idSubRubrica

        mySavedAction = savedAction

        myProjecto = SessionData.ProjectoActivo
        myDocumentoGeral = New Documento
    End Sub


    ''' <summary>
    ''' Only the direct children of the control are switched off.
    ''' </summary>
    Private Sub DisableTudo()
        For Each obj As Gizmox.WebGUI.Forms.Control In Me.Controls

            obj.Enabled = False
        Next

    End Sub

    Public Sub PreencheDadosMaterialEstudo(Pk_Documento As Int32)

        Dim d = New DocumentoFormandoMaterialEstudo(Pk_Documento)
        myDocumentoGeral = New Documento(Documento.Columns.Pk_Documento, d.Fk_Documento)
        myAluno = FormandoFactory.GetById(d.Fk_Formando)

        txtTotalMaterialEstudo.Value = CType(d.Total, Decimal)

        myFkRubrica = myDocumentoGeral.Fk_SubRubrica

        myPkDocumentoFormando = d.Pk_DocumentoFormandoMaterialEstudo
        EstaEditar = True

        ' Nothing compares equal to 0 here, so a document never registered in accounting stays
        ' editable; with accounting on, a payment date in the RDF locks the form.
        If myDocumentoGeral.FK_RDF <> Nothing Then
            If ApplicationHelper.GetFromApplication().TemInovarContabilidade AndAlso sContab.VerificaSeDocumentoTemDataPagamento(myDocumentoGeral.FK_RDF) Then
                DisableTudo()

            End If

        End If
    End Sub
    Private Sub GravaSimples(idMEFF As Int32, Optional Doc As DTOEncargo = Nothing)
        ' The rubric is replaced here, after BadDataOn has run, so it overrides whatever
        ' PopulateForm or PreencheDadosMaterialEstudo set.
        If myAplicaRubrica5 Then myFkRubrica = 18

        ' The returned document replaces the held one, so a second save from the same form updates
        ' it instead of creating another.
        myDocumentoGeral = sDocFormando.SaveDocumentoFormandoMaterialDeEstudo(myDocumentoGeral.Pk_Documento, myPkDocumentoFormando, myAluno.Id, myFkRubrica, myProjecto.Pk_Projecto, idMEFF, myDataInicio, myDataFim,
                                                   txtTotalMaterialEstudo.Value, myAluno.NIF, Doc, myInfo)

        mySavedAction.Invoke(myDocumentoGeral.Pk_Documento)

    End Sub

    Private Function BadDataOn(total As Double) As Boolean
        Dim err = ""
        ' A rubric of zero counts as not chosen. The default of 1 only fails this check if a
        ' caller passes zero.
        If myFkRubrica = Nothing Then err = "Tem que escolher uma rubrica!" & vbNewLine
        If myAluno Is Nothing Then err &= "Tem que escolher um formando para este documento!" & vbNewLine

        ' This is true for 0, so a month must have been passed through SetDatas.
        If myMes = Nothing Then err &= "Tem que escolher um Mes" & vbNewLine

        ' Both ends are checked: a period starting before the project's start or ending after its
        ' end adds this message.
        If myDataInicio < myProjecto.DataInicio Or myDataFim > myProjecto.DataFim Then err &= "O mês tem que estar entre " & myProjecto.DataInicio & " e " & myProjecto.DataFim & "!"

        If total = 0 Then err &= "Valor do documento invalido!"

        ' All field messages are gathered first and shown together in one warning.
        If err <> "" Then
            MyMsg.W(err)
            Return True
        End If


        ' Looked up only once the fields are valid; err is still empty here, so this warning shows
        ' on its own.
        Dim classeEconomica = ProjectosServices.GetClassificacaoEconomica(TipoDocumento.Material, myProjecto.Pk_Projecto, myDataInicio.Year)

        If classeEconomica = "" Then
            err &= "Para poder adicionar um documento de bolsa de material, tem que introduzir a classificação ecónomica na estrutura de custos do projecto."
            MyMsg.W(err)
            Return True

        End If
        Return False
    End Function

    Private Sub btnGuardar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGuardar.Click

        Dim total As Decimal = txtTotalMaterialEstudo.Value
        If BadDataOn(total) Then Exit Sub

        ' Editing a document already in the RDF first changes its total there; an error message
        ' from that call stops the save before any MEFF is chosen.
        If ApplicationHelper.GetFromApplication().TemInovarContabilidade And EstaEditar = True And myDocumentoGeral.FK_RDF <> Nothing Then

            Dim erro = sContab.AlteraDocumentoRegistarFacturas(myDocumentoGeral.FK_RDF, total)
            If Not String.IsNullOrEmpty(erro) Then
                MyMsg.W(erro)
                Return
            Else
                ValidaMEFF()
            End If

        ElseIf ApplicationHelper.GetFromApplication().TemInovarContabilidade And EstaEditar = False Then


            ' Yes goes through the cost-centre choice and the accounting record; No only saves the
            ' document to the chosen MEFF.
            MyMsg.YN("Deseja gravar este documento no programa de contabilidade?", AddressOf ValidaCentroCustos,
                                                                          AddressOf ValidaMEFF)

        ElseIf ApplicationHelper.GetFromApplication().TemInovarContabilidade = False And EstaEditar = False Then
            ValidaMEFFSemContabilidade()


        Else

            ' Reached when editing a document that has no RDF link, or when editing with
            ' accounting off.
            ValidaMEFF()

        End If

    End Sub

    Private Sub ValidaMEFFSemContabilidade()
        Dim frm As J_EscolheMEFFParaGuardarSemContabilidade = New J_EscolheMEFFParaGuardarSemContabilidade
        frm.PopulateForm()
        ' The chosen MEFF and its extra data come back through this event, and
        ' GuardaNormalSemContabilidade keeps them in myInfo before saving.
        AddHandler frm.MeffEscolhido, AddressOf GuardaNormalSemContabilidade
        frm.ShowDialog()


    End Sub

    Private Sub GuardaNormalSemContabilidade(info As InfoComplementarDocGeral)
        myInfo = info

        GravaSimples(myInfo.IdMEFF)
    End Sub
    Private Sub ValidaCentroCustos()
        Dim frm As JNewEscolheCentroDeCustos = New JNewEscolheCentroDeCustos
        frm.PopulateForm()
        ' The dialog's selection supplies the cost centre, registration date, MEFF, analytic data
        ' and folio to GravaNoGestContEsc.
        AddHandler frm.CentroCustosSelecionado, AddressOf GravaNoGestContEsc

        frm.ShowDialog()
    End Sub

    Private Sub ValidaMEFF()
        Dim frm As J_EscolheMEFFParaGuardar = New J_EscolheMEFFParaGuardar
        frm.PopulateForm()
        AddHandler frm.MeffEscolhido, AddressOf GravaSimples

        frm.ShowDialog()

    End Sub
    Private Sub GravaNoGestContEsc(idCentroCustos As Integer, DataRegisto As Date, idMEFF As Int32, dAnalitica As DTOAnalitica, idFolio As Int32)

        Dim total As Decimal = txtTotalMaterialEstudo.Value
        Dim docFatura As DTOEncargo = Nothing
        If ApplicationHelper.GetFromApplication().TemInovarContabilidade Then
            ' The year of the registration date, not of the period start used by BadDataOn, picks
            ' the economic classification and the accounting year.
            Dim AnoFolha = DataRegisto.Year
            Dim classeEconomica = ProjectosServices.GetClassificacaoEconomica(TipoDocumento.Material, myProjecto.Pk_Projecto, AnoFolha)
            Dim err = sContab.VerificaDadosInvalidos(ContabilidadeDAL.DAL.FSEService.TipoDocumentoFSE.Bolsas, 0, DataRegisto.Year, total, classeEconomica, DataRegisto, idFolio)
            If err <> "" Then
                MyMsg.W(err)
                Exit Sub
            End If

            Try
                ' Any exception from the accounting write is shown, and nothing is saved.
                docFatura = sContab.GravaDocumento(ContabilidadeDAL.DAL.FSEService.TipoDocumentoFSE.Bolsas, myAluno.Fk_Aluno, AnoFolha,
                                                            total, classeEconomica, myDocumentoGeral.FK_RDF, idCentroCustos, DataRegisto, dAnalitica, idFolio)


            Catch ex As Exception
                MyMsg.W(ex.Message)
                Exit Sub

            End Try


            ' A missing record only warns: the document is still saved below, without one.
            If docFatura Is Nothing Then
                MyMsg.W("Não existe Folio para registar este documento no RDF!")

            End If

        End If


        GravaSimples(idMEFF, docFatura)


    End Sub
End Class
