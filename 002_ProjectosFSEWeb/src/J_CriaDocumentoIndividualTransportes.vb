Imports ContabilidadeDAL.DAL
Imports ContabilidadeDAL.DALDTOs
Imports ProjectosFSE.DAL
Imports System
Imports ProjectosFSE.DAL.DocumentosFormandoServices
Imports ProjectosFSE.Domain.DAL
Imports ProjectosFSE.Domain
Imports ProjectosFSE.Domain.Factorys
Imports MilaLia.Core.Web.Style

''' <summary>
''' Detail panel of J_CriaDocumentoIndividual for one trainee's transport: subsidy, tickets and pass
''' for the month, with the route.
''' </summary>
Partial Public Class J_CriaDocumentoIndividualTransportes
    Inherits Gizmox.WebGUI.Forms.UserControl
    ''' <summary>
    ''' Set by PopulateForm and called by GravaSimples with the key of the saved Documento. Until
    ''' PopulateForm runs it is Nothing, so a save would fail on Invoke.
    ''' </summary>
    Private mySavedAction As Action(Of Integer)

    Private sDocFormando As New DocumentosFormandoServices
    Private sContab As New FSEService

    Private myProjecto As Projecto

    Private myDocumentoGeral As Documento
    ''' <summary>
    ''' Stays 0 for a new document and only takes the stored detail key in
    ''' PreencheDadosTransportesParaEditar. GravaSimples passes it to
    ''' SaveDocumentoFormandoTransportes together with the general document key.
    ''' </summary>
    Private myPkDocumentoFormando As Int32
    ''' <summary>
    ''' The default of 6 is overwritten in three places: by PopulateForm with idSubRubrica, by the
    ''' edit load with the stored sub-rubric, and by GravaSimples with 18 when myAplicaRubrica5 is
    ''' set.
    ''' </summary>
    Private myFkRubrica As Int32 = 6
    Private myAplicaRubrica5 As Boolean
    ''' <summary>
    ''' Only the edit load sets this. Together with TemInovarContabilidade and FK_RDF, it selects
    ''' the save path in btnGuardar_Click.
    ''' </summary>
    Private EstaEditar As Boolean = False

    ''' <summary>
    ''' BadDataOn only checks that this is non-zero. The saved period comes from myDataInicio and
    ''' myDataFim.
    ''' </summary>
    Private myMes As Integer
    Private myAluno As Domain.DAL.Formando
    Private myDataInicio As Date
    Private myDataFim As Date
    ''' <summary>
    ''' Only GuardaNormalSemContabilidade fills this. Once set, it stays and is passed to every
    ''' later save from this panel, including saves that take the ValidaMEFF path.
    ''' </summary>
    Private myInfo As InfoComplementarDocGeral = Nothing


    Public Sub SetRubrica(aplicaRubrica5 As Boolean)
        myAplicaRubrica5 = aplicaRubrica5
    End Sub

    ''' <summary>
    ''' BadDataOn checks these dates against the project's DataInicio and DataFim before anything is
    ''' saved.
    ''' </summary>
    Public Sub SetDatas(mes As Integer, inicio As Date, fim As Date)
        myMes = mes
        myDataInicio = inicio
        myDataFim = fim
    End Sub

    Public Sub AlunoEscolhido(formando As Domain.DAL.Formando)
        myAluno = formando
    End Sub


    ''' <summary>
    ''' This must run before any save, because the project comes from the session and a blank
    ''' Documento is created for new records.
    ''' </summary>
    Public Sub PopulateForm(savedAction As Action(Of Int32), idSubRubrica As Int32)
        Styler.ForceApply(Me)
        myFkRubrica = idSubRubrica

        mySavedAction = savedAction

        myProjecto = SessionData.ProjectoActivo
        myDocumentoGeral = New Documento
    End Sub


    Private Sub DisableTudo()
        ' Only the direct children in Me.Controls are disabled. Nothing in this class enables them
        ' again.
        For Each obj As Gizmox.WebGUI.Forms.Control In Me.Controls

            obj.Enabled = False
        Next

    End Sub

    ''' <summary>
    ''' Loads an existing transport document and switches the panel to edit mode.
    ''' </summary>
    Public Sub PreencheDadosTransportesParaEditar(Pk_Documento As Int32)

        ' The detail record supplies Fk_Documento, which loads the general Documento whose key and
        ' FK_RDF the save paths use, and Fk_Formando, which loads the trainee.
        Dim d = New DocumentoFormandoTransportes(Pk_Documento)
        myDocumentoGeral = New Documento(Documento.Columns.Pk_Documento, d.Fk_Documento)
        myAluno = FormandoFactory.GetById(d.Fk_Formando)

        txtPercurso.Text = d.Percurso
        txtSubsidio.Value = CType(d.Subsidio, Decimal)
        txtBilhetes.Value = CType(d.Bilhetes, Decimal)
        txtPasse.Value = CType(d.Passe, Decimal)
        ' Called explicitly after the three values are set, so the total matches them whatever the
        ' ValueChanged handlers did in between.
        CalculaValor()

        myFkRubrica = myDocumentoGeral.Fk_SubRubrica

        myPkDocumentoFormando = d.Pk_DocumentoFormandoTransportes
        EstaEditar = True

        ' Documents already recorded in accounting become read-only once they have a payment date.
        If myDocumentoGeral.FK_RDF <> Nothing Then
            If ApplicationHelper.GetFromApplication().TemInovarContabilidade AndAlso sContab.VerificaSeDocumentoTemDataPagamento(myDocumentoGeral.FK_RDF) Then
                DisableTudo()

            End If

        End If
    End Sub

    ''' <summary>
    ''' Value = subsidy + tickets + pass, e.g. 2,50 + 1,20 + 30 = 33,70.
    ''' </summary>
    Private Sub CalculaValor()
        ' Plain Decimal addition with no rounding. The total field is rewritten whenever any of
        ' the three inputs changes.
        txtTotalTransportes.Value = txtSubsidio.Value + txtBilhetes.Value + txtPasse.Value
    End Sub

    ''' <summary>
    ''' One handler serves all three amount fields, so the total stays in step with each edit.
    ''' </summary>
    Private Sub txtValores_ValueChanged(sender As Object, e As EventArgs) Handles txtSubsidio.ValueChanged, txtBilhetes.ValueChanged, txtPasse.ValueChanged
        CalculaValor()
    End Sub

    Private Sub GravaSimples(idMEFF As Int32, Optional Doc As DTOEncargo = Nothing)
        ' The rubric is replaced here, after BadDataOn has run, so it overrides whatever
        ' PopulateForm or PreencheDadosTransportesParaEditar set.
        If myAplicaRubrica5 Then myFkRubrica = 18

        ' The amounts go in the order tickets, pass, subsidy, and come before the dates. The
        ' returned Documento replaces the held one, so the callback and any later save use its
        ' key.
        myDocumentoGeral = sDocFormando.SaveDocumentoFormandoTransportes(myDocumentoGeral.Pk_Documento, myPkDocumentoFormando, myAluno.Id, myFkRubrica, myProjecto.Pk_Projecto, idMEFF,
                                                   txtBilhetes.Value, txtPasse.Value, txtSubsidio.Value, myDataInicio, myDataFim, txtPercurso.Text, myAluno.NIF, Doc, myInfo)

        mySavedAction.Invoke(myDocumentoGeral.Pk_Documento)

    End Sub

    ''' <summary>
    ''' All basic errors are gathered into one warning. The classification lookup runs only if they
    ''' all pass. A zero total is rejected, but a negative one is not.
    ''' </summary>
    Private Function BadDataOn(total As Double) As Boolean
        Dim err = ""
        If myFkRubrica = Nothing Then err = "Tem que escolher uma rubrica!" & vbNewLine
        If myAluno Is Nothing Then err &= "Tem que escolher um formando para este documento!" & vbNewLine

        If myMes = Nothing Then err &= "Tem que escolher um Mes" & vbNewLine

        ' Both ends are tested. For example, a start date one day before the project start fails,
        ' even if the end date is inside the project.
        If myDataInicio < myProjecto.DataInicio Or myDataFim > myProjecto.DataFim Then err &= "O mês tem que estar entre " & myProjecto.DataInicio & " e " & myProjecto.DataFim & "!"

        If total = 0 Then err &= "Valor do documento invalido!"

        If err <> "" Then
            MyMsg.W(err)
            Return True
        End If


        ' Looked up for the year the period starts. GravaNoGestContEsc looks it up again for the
        ' registration year, which can be a different year.
        Dim classeEconomica = ProjectosServices.GetClassificacaoEconomica(TipoDocumento.Transportes, myProjecto.Pk_Projecto, myDataInicio.Year)

        If classeEconomica = "" Then
            err &= "Para poder adicionar um documento de transportes, tem que introduzir a classificação ecónomica na estrutura de custos do projecto."
            MyMsg.W(err)
            Return True

        End If
        Return False
    End Function

    Private Sub btnGuardar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGuardar.Click

        ' Recomputed first so the total that is validated and sent to accounting reflects the
        ' current inputs.
        CalculaValor()
        Dim total As Decimal = txtTotalTransportes.Value
        If BadDataOn(total) Then Exit Sub

        ' An edited document that is already in accounting has its amount changed there first. If
        ' that change fails, nothing is saved.
        If ApplicationHelper.GetFromApplication().TemInovarContabilidade And EstaEditar = True And myDocumentoGeral.FK_RDF <> Nothing Then

            Dim erro = sContab.AlteraDocumentoRegistarFacturas(myDocumentoGeral.FK_RDF, total)
            If Not String.IsNullOrEmpty(erro) Then
                MyMsg.W(erro)
                Return
            Else
                ValidaMEFF()
            End If

        ElseIf ApplicationHelper.GetFromApplication().TemInovarContabilidade And EstaEditar = False Then

            ' Yes leads to the cost centre choice and the accounting record. No saves only
            ' locally, through the funding line choice.
            MyMsg.YN("Deseja gravar este documento no programa de contabilidade?", AddressOf ValidaCentroCustos,
                                                                          AddressOf ValidaMEFF)

        ElseIf ApplicationHelper.GetFromApplication().TemInovarContabilidade = False And EstaEditar = False Then
            ' New documents without accounting use a dialog that also returns
            ' InfoComplementarDocGeral. That data is kept in myInfo.
            ValidaMEFFSemContabilidade()

        Else

            ' Reached for edits that have no FK_RDF, or when accounting is off. The document is
            ' saved locally with no accounting call.
            ValidaMEFF()

        End If

    End Sub

    Private Sub ValidaMEFFSemContabilidade()
        Dim frm As J_EscolheMEFFParaGuardarSemContabilidade = New J_EscolheMEFFParaGuardarSemContabilidade
        frm.PopulateForm()
        ' The handler is attached before ShowDialog, so the dialog's choice reaches
        ' GuardaNormalSemContabilidade.
        AddHandler frm.MeffEscolhido, AddressOf GuardaNormalSemContabilidade
        frm.ShowDialog()
    End Sub

    Private Sub GuardaNormalSemContabilidade(info As InfoComplementarDocGeral)
        myInfo = info

        ' The funding line comes from the dialog's info. Doc is left Nothing, so there is no
        ' accounting link.
        GravaSimples(myInfo.IdMEFF)
    End Sub

    Private Sub ValidaCentroCustos()
        Dim frm As JNewEscolheCentroDeCustos = New JNewEscolheCentroDeCustos
        frm.PopulateForm()
        ' The event delivers the cost centre, registration date, funding line, analytics and folio
        ' in the order GravaNoGestContEsc expects.
        AddHandler frm.CentroCustosSelecionado, AddressOf GravaNoGestContEsc

        frm.ShowDialog()
    End Sub

    Private Sub ValidaMEFF()
        Dim frm As J_EscolheMEFFParaGuardar = New J_EscolheMEFFParaGuardar
        frm.PopulateForm()
        ' GravaSimples receives only idMEFF here, so Doc defaults to Nothing.
        AddHandler frm.MeffEscolhido, AddressOf GravaSimples

        frm.ShowDialog()

    End Sub

    Private Sub GravaNoGestContEsc(idCentroCustos As Integer, DataRegisto As Date, idMEFF As Int32, dAnalitica As DTOAnalitica, idFolio As Int32)

        Dim total As Decimal = txtTotalTransportes.Value
        Dim docFatura As DTOEncargo = Nothing
        If ApplicationHelper.GetFromApplication().TemInovarContabilidade Then
            ' The registration date's year drives both the classification lookup and the
            ' accounting checks.
            Dim AnoFolha = DataRegisto.Year
            Dim classeEconomica = ProjectosServices.GetClassificacaoEconomica(TipoDocumento.Transportes, myProjecto.Pk_Projecto, AnoFolha)
            Dim err = sContab.VerificaDadosInvalidos(ContabilidadeDAL.DAL.FSEService.TipoDocumentoFSE.D_Transportes, 0, DataRegisto.Year, total, classeEconomica, DataRegisto, idFolio)
            ' Any error from the accounting checks stops the whole save, so nothing is stored
            ' locally either.
            If err <> "" Then
                MyMsg.W(err)
                Exit Sub
            End If

            Try
                ' FK_RDF is passed from the held Documento. For a new document, that is whatever
                ' the blank Documento created in PopulateForm holds.
                docFatura = sContab.GravaDocumento(ContabilidadeDAL.DAL.FSEService.TipoDocumentoFSE.D_Transportes, myAluno.Fk_Aluno, AnoFolha,
                                                            total, classeEconomica, myDocumentoGeral.FK_RDF, idCentroCustos, DataRegisto, dAnalitica, idFolio)


            Catch ex As Exception
                MyMsg.W(ex.Message)
                Exit Sub

            End Try


            ' A missing accounting document only warns. The local save below still runs, with no
            ' accounting link.
            If docFatura Is Nothing Then
                MyMsg.W("Não existe Folio para registar este documento no RDF!")

            End If

        End If


        ' docFatura is Nothing when accounting is off or no folio was found. In both cases the
        ' local save still runs.
        GravaSimples(idMEFF, docFatura)


    End Sub
End Class
