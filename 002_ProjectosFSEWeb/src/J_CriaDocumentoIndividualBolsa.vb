' Builds or edits one trainee's grant document and saves it, with or without an entry in the
' accounting program. The host calls PopulateForm, SetDatas, SetRubrica, SetIAS and
' AlunoEscolhido, or PreencheDadosBolsaParaEditar to load a stored document. Changes to the hour
' fields and to the IAS go through CalculaValor, which keeps the total field current. The save
' button recalculates, validates in BadDataOn, then picks a path from the accounting flag and
' EstaEditar. Each successful path ends in a chooser dialog whose event calls GravaSimples, which
' saves and passes the key to the host's callback.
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
''' Detail panel of J_CriaDocumentoIndividual for one trainee's grant (bolsa). The value is worked
''' out as in the class grant: twelve monthly IAS over 52 weeks of 5 days at the daily hours gives
''' the hourly value, times the training hours.
''' </summary>
Partial Public Class J_CriaDocumentoIndividualBolsa
    Inherits Gizmox.WebGUI.Forms.UserControl
    ''' <summary>
    ''' Receives the saved Documento's key after each save.
    ''' </summary>
    Private mySavedAction As Action(Of Integer)

    Private sDocFormando As New DocumentosFormandoServices
    Private sContab As New FSEService

    Private myProjecto As Projecto

    Private myDocumentoGeral As Documento
    Private myPkDocumentoFormando As Int32
    ''' <summary>
    ''' Starts at 2. It is replaced by PopulateForm and by the edit load, and GravaSimples may
    ''' change it to 18.
    ''' </summary>
    Private myFkRubrica As Int32 = 2
    ''' <summary>
    ''' When true, GravaSimples saves with sub-rubric 18.
    ''' </summary>
    Private myAplicaRubrica5 As Boolean
    ''' <summary>
    ''' Set only by the edit load; it selects the save path.
    ''' </summary>
    Private EstaEditar As Boolean = False

    Private myMes As Integer
    Private myAluno As Domain.DAL.Formando
    Private myDataInicio As Date
    Private myDataFim As Date
    ''' <summary>
    ''' Zero until SetIAS or the edit load sets it. While zero, the total is zero, and BadDataOn
    ''' reports both the missing IAS and the invalid value.
    ''' </summary>
    Private myIAS As Double
    ''' <summary>
    ''' Set only on the path without accounting, then passed to every later save.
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

    ''' <summary>
    ''' The IAS of the year the chosen month falls in; the value is recomputed with it.
    ''' </summary>
    Public Sub SetIAS(ano As Integer)
        myIAS = DocumentosServices.GetIAS(ano)
        lblValorIAS.Text = myIAS.ToString("N2")
        CalculaValor()
    End Sub

    ''' <summary>
    ''' Only records the trainee, because the grant value does not depend on who the trainee is.
    ''' </summary>
    Public Sub AlunoEscolhido(formando As Domain.DAL.Formando)
        myAluno = formando
    End Sub


    ''' <summary>
    ''' Must run before saving, since myProjecto and myDocumentoGeral are first set here.
    ''' </summary>
    Public Sub PopulateForm(savedAction As Action(Of Int32), idSubRubrica As Int32)
        Styler.ForceApply(Me)
        myFkRubrica = idSubRubrica

        mySavedAction = savedAction

        myProjecto = SessionData.ProjectoActivo
        myDocumentoGeral = New Documento
    End Sub


    Private Sub DisableTudo()
        ' Disables every direct child of the panel.
        For Each obj As Gizmox.WebGUI.Forms.Control In Me.Controls

            obj.Enabled = False
        Next

    End Sub

    ''' <summary>
    ''' Loads an existing grant document and switches the panel to edit mode.
    ''' </summary>
    Public Sub PreencheDadosBolsaParaEditar(Pk_Documento As Int32)

        Dim d = New DocumentoFormandoBolsa(Pk_Documento)
        myDocumentoGeral = New Documento(Documento.Columns.Pk_Documento, d.Fk_Documento)
        myAluno = FormandoFactory.GetById(d.Fk_Formando)

        ' The IAS stored with the document is used, not the current year's, so reopening keeps the
        ' original value unless SetIAS is called afterwards.
        myIAS = d.IAS
        lblValorIAS.Text = myIAS.ToString("N2")
        txtHorasDia.Value = CType(d.NumHorasDia, Decimal)
        txtHorasFormacao.Value = CType(d.NumHorasFormacao, Decimal)
        CalculaValor()

        ' The stored document's sub-rubric replaces the one PopulateForm set.
        myFkRubrica = myDocumentoGeral.Fk_SubRubrica

        myPkDocumentoFormando = d.Pk_DocumentoFormandoBolsa
        EstaEditar = True

        ' Documents already recorded in accounting become read-only once they have a payment date.
        If myDocumentoGeral.FK_RDF <> Nothing Then
            If ApplicationHelper.GetFromApplication().TemInovarContabilidade AndAlso sContab.VerificaSeDocumentoTemDataPagamento(myDocumentoGeral.FK_RDF) Then
                DisableTudo()

            End If

        End If
    End Sub

    ''' <summary>
    ''' Hourly value = IAS × 12 / (52 × 5 × daily hours); the total uses the unrounded hourly value.
    ''' For example, IAS 500 and 7 hours a day give 3.30 an hour, and 100 hours give 329.67.
    ''' </summary>
    Private Sub CalculaValor()
        ' With zero daily hours, horasAno is 0 and the hourly value stays 0 instead of dividing by
        ' zero, so the total becomes 0 and the save is rejected.
        Dim horasAno As Double = 52 * 5 * CType(txtHorasDia.Value, Double)
        Dim ValorHora As Double = 0
        If horasAno <> 0 Then ValorHora = myIAS * 12 / horasAno

        lblValorHoraCalc.Text = Math.Round(ValorHora, 2).ToString("N2")
        ' Math.Round rounds half to even, so an exact 10,125 becomes 10,12.
        txtTotalBolsa.Value = CType(Math.Round(ValorHora * CType(txtHorasFormacao.Value, Double), 2), Decimal)
    End Sub

    ''' <summary>
    ''' Both hour fields share this handler, so the total follows every edit.
    ''' </summary>
    Private Sub txtHoras_ValueChanged(sender As Object, e As EventArgs) Handles txtHorasDia.ValueChanged, txtHorasFormacao.ValueChanged
        CalculaValor()
    End Sub

    Private Sub GravaSimples(idMEFF As Int32, Optional Doc As DTOEncargo = Nothing)
        ' The rubric is replaced here, after BadDataOn has run, so it overrides whatever
        ' PopulateForm or PreencheDadosBolsaParaEditar set.
        If myAplicaRubrica5 Then myFkRubrica = 18

        ' The unrounded hourly value is not saved; the IAS, both hour counts and the rounded total
        ' are.
        myDocumentoGeral = sDocFormando.SaveDocumentoFormandoBolsa(myDocumentoGeral.Pk_Documento, myPkDocumentoFormando, myAluno.Id, myFkRubrica, myProjecto.Pk_Projecto, idMEFF, myDataInicio, myDataFim,
                                                   myIAS, txtHorasDia.Value, txtHorasFormacao.Value, txtTotalBolsa.Value, myAluno.NIF, Doc, myInfo)

        mySavedAction.Invoke(myDocumentoGeral.Pk_Documento)

    End Sub

    Private Function BadDataOn(total As Double) As Boolean
        Dim err = ""
        If myFkRubrica = Nothing Then err = "Tem que escolher uma rubrica!" & vbNewLine
        If myAluno Is Nothing Then err &= "Tem que escolher um formando para este documento!" & vbNewLine

        ' A month of zero counts as not chosen.
        If myMes = Nothing Then err &= "Tem que escolher um Mes" & vbNewLine

        ' Both date checks are evaluated; the period must lie inside the project's dates.
        If myDataInicio < myProjecto.DataInicio Or myDataFim > myProjecto.DataFim Then err &= "O mês tem que estar entre " & myProjecto.DataInicio & " e " & myProjecto.DataFim & "!"

        If myIAS = 0 Then err &= "O valor do IAS não está configurado, para isso deve aceder às configurações no menu Diversos." & vbNewLine

        If total = 0 Then err &= "Valor do documento invalido!"

        If err <> "" Then
            MyMsg.W(err)
            Return True
        End If


        ' Checked only after the basic checks pass, using the start date's year; an empty
        ' classification blocks the save.
        Dim classeEconomica = ProjectosServices.GetClassificacaoEconomica(TipoDocumento.Bolsa, myProjecto.Pk_Projecto, myDataInicio.Year)

        If classeEconomica = "" Then
            err &= "Para poder adicionar um documento de bolsa, tem que introduzir a classificação ecónomica na estrutura de custos do projecto."
            MyMsg.W(err)
            Return True

        End If
        Return False
    End Function

    Private Sub btnGuardar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGuardar.Click

        ' Recalculated so the total that is checked and saved matches the current IAS and hours.
        CalculaValor()
        Dim total As Decimal = txtTotalBolsa.Value
        If BadDataOn(total) Then Exit Sub

        ' An edited document already in accounting has its invoice amount updated first; the MEFF
        ' chooser opens only when no error is returned.
        If ApplicationHelper.GetFromApplication().TemInovarContabilidade And EstaEditar = True And myDocumentoGeral.FK_RDF <> Nothing Then

            Dim erro = sContab.AlteraDocumentoRegistarFacturas(myDocumentoGeral.FK_RDF, total)
            If Not String.IsNullOrEmpty(erro) Then
                MyMsg.W(erro)
                Return
            Else
                ValidaMEFF()
            End If

        ElseIf ApplicationHelper.GetFromApplication().TemInovarContabilidade And EstaEditar = False Then

            ' Yes leads through the cost-centre dialog to GravaNoGestContEsc; ValidaMEFF is the
            ' other action passed and saves without accounting.
            MyMsg.YN("Deseja gravar este documento no programa de contabilidade?", AddressOf ValidaCentroCustos,
                                                                          AddressOf ValidaMEFF)

        ElseIf ApplicationHelper.GetFromApplication().TemInovarContabilidade = False And EstaEditar = False Then
            ' A new document with no accounting program; this chooser also supplies the
            ' complementary info.
            ValidaMEFFSemContabilidade()

        Else

            ' Editing with no FK_RDF, or editing with no accounting program.
            ValidaMEFF()

        End If

    End Sub

    Private Sub ValidaMEFFSemContabilidade()
        Dim frm As J_EscolheMEFFParaGuardarSemContabilidade = New J_EscolheMEFFParaGuardarSemContabilidade
        frm.PopulateForm()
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
        AddHandler frm.CentroCustosSelecionado, AddressOf GravaNoGestContEsc

        frm.ShowDialog()
    End Sub

    Private Sub ValidaMEFF()
        Dim frm As J_EscolheMEFFParaGuardar = New J_EscolheMEFFParaGuardar
        frm.PopulateForm()
        ' GravaSimples runs without Doc here, so no accounting document is attached.
        AddHandler frm.MeffEscolhido, AddressOf GravaSimples

        frm.ShowDialog()

    End Sub

    Private Sub GravaNoGestContEsc(idCentroCustos As Integer, DataRegisto As Date, idMEFF As Int32, dAnalitica As DTOAnalitica, idFolio As Int32)

        Dim total As Decimal = txtTotalBolsa.Value
        Dim docFatura As DTOEncargo = Nothing
        If ApplicationHelper.GetFromApplication().TemInovarContabilidade Then
            Dim AnoFolha = DataRegisto.Year
            ' Uses the registration year, which can differ from the start-date year that BadDataOn
            ' checked.
            Dim classeEconomica = ProjectosServices.GetClassificacaoEconomica(TipoDocumento.Bolsa, myProjecto.Pk_Projecto, AnoFolha)
            Dim err = sContab.VerificaDadosInvalidos(ContabilidadeDAL.DAL.FSEService.TipoDocumentoFSE.Bolsa, 0, DataRegisto.Year, total, classeEconomica, DataRegisto, idFolio)
            If err <> "" Then
                MyMsg.W(err)
                Exit Sub
            End If

            Try
                docFatura = sContab.GravaDocumento(ContabilidadeDAL.DAL.FSEService.TipoDocumentoFSE.Bolsa, myAluno.Fk_Aluno, AnoFolha,
                                                            total, classeEconomica, myDocumentoGeral.FK_RDF, idCentroCustos, DataRegisto, dAnalitica, idFolio)


            Catch ex As Exception
                ' An exception from the accounting save stops the flow, so nothing is saved
                ' locally.
                MyMsg.W(ex.Message)
                Exit Sub

            End Try


            ' The save below still runs, with Doc as Nothing.
            If docFatura Is Nothing Then
                MyMsg.W("Não existe Folio para registar este documento no RDF!")

            End If

        End If


        GravaSimples(idMEFF, docFatura)


    End Sub
End Class
