Imports System.Linq
Imports MilaLia.Core.Web
Imports System.Data
Imports ServiceStack

''' <summary>
''' Pop up que é usado para preencher os 4 valores que estão repetidos no 
''' Bloco I e também no Bloco J pois não podem ser preenchidos aqui as datas da acção.
''' </summary>
Public Class J4Semanas
    Inherits FormBase


#Region "Declarações"

    ''' <summary>
    ''' Set by Populate, so Populate must run before the save button can be used.
    ''' </summary>
    Private mySaveAct As Action(Of String)

#End Region

#Region "Métodos"

    Public Sub Populate(v4semana As String, saveAct As Action(Of String))

        MilaLia.Core.Web.Style.Styler.ForceApply(Me)
        mySaveAct = saveAct

        ' The lists must be loaded before the saved values are assigned to SelectedValue, or there
        ' are no items to select.
        Me.PreencheCmbs()
        Dim info = v4semana.FromJson(Of J4Semanas.DTO)()

        ' If the JSON yields no DTO, every combo keeps whatever selection the lists left it with.
        If info IsNot Nothing Then
            cmbHabilitacoes.SelectedValue = info.Semanas4_Habilitacoes
            cmbSituacaoFaceEmprego.SelectedValue = info.Semanas4_SituacaoFaceEmprego
            cmbNivelQualifica.SelectedValue = info.Semanas4_NivelQualificacao
            cmbEstaEstudar.SelectedValue = info.Semanas4_Estaaestudar
            cmbProcuraEmprego.SelectedValue = info.Semanas4_Procuraempregoaposterminadaaparticipacao
            cmbRecebeuOferta.SelectedValue = info.Semanas4_RecebeuumaofertadeEmprego

        End If

    End Sub

    Private Sub PreencheCmbs()

        Dim habs As New DataTable
        Dim Srit As New DataTable
        Dim Nqual As New DataTable
        Dim list As New DataTable
        Dim propr As New DataTable
        Dim ofert As New DataTable


        habs.SetStructure(Of String, String)()
        Srit.SetStructure(Of String, String)()
        Nqual.SetStructure(Of String, String)()
        list.SetStructure(Of String, String)()
        propr.SetStructure(Of String, String)()
        ofert.SetStructure(Of String, String)()


        ' The "--" row has an empty key, so a field left unchosen is saved as "", which HasValues
        ' treats as no answer.
        habs.Rows.Add("", "--")
        Srit.Rows.Add("", "--")
        Nqual.Rows.Add("", "--")
        list.Rows.Add("", "--")
        propr.Rows.Add("", "--")
        ofert.Rows.Add("", "--")

        ' Key and value are the same full text, so "5 - Ensino Secundário" is stored rather than
        ' "5". Populate matches saved answers against this exact text, so editing an entry stops
        ' older saved answers from being selected again.
        UiExtensions.ToList(New String() {
            "15 - Não sabe ler nem escrever",
            "8 - < 4 anos escolaridade",
            "2 - 1º ciclo (4º ano)",
            "3 - 2º ciclo (6º ano)",
            "4 - 3º ciclo (9º ano)",
            "5 - Ensino Secundário",
            "16 - Ensino Pós-Secundário não superior (ex CET Cursos de Especialização Tecnológica)",
            "17 - Cursos superiores de curta duração (ex TeSP Cursos Técnicos Superiores Profissionais)",
            "14 - Bacharelato",
            "18 - Licenciatura",
            "19 - Licenciatura pré-Bolonha",
            "12 - Mestrado",
            "21 - Mestrado Pré-Bolonha",
            "9 - Doutoramento"}).ForEach(Sub(x) habs.Rows.Add(x, x))

        ' Habilitações
        ' 15 - Não sabe ler nem escrever
        ' 8 - < 4 anos escolaridade 
        ' 2 - 1º ciclo (4º ano) 
        ' 3 - 2º ciclo (6º ano) 
        ' 4 - 3º ciclo (9º ano) 
        ' 5 - Ensino Secundário
        ' 16 Ensino Pós-Secundário não superior (ex CET - Cursos de Especialização Tecnológica)
        ' 17 Cursos superiores de curta duração (ex TeSP - Cursos Técnicos Superiores Profissionais)
        ' 14 - Bacharelato
        ' 18 - Licenciatura 
        ' 19 - Licenciatura pré-Bolonha 
        ' 12 - Mestrado 
        ' 21 - Mestrado Pré-Bolonha 
        ' 9 - Doutoramento

        UiExtensions.ToList(New String() {
            "6 - Desempregados à procura de novo emprego - DLD",
            "7 - Desempregados à procura de novo emprego - Não DLD",
            "5 - Desempregados à procura do 1º emprego",
            "2 - Empregados por conta de outrem - Externos",
            "1 - Empregados por conta de outrem - Internos",
            "3 - Empregados por conta própria",
            "8 - Inactivos - A frequentarem acções de educação ou formação",
            "9 - Inactivos - Outros"}).ForEach(Sub(x) Srit.Rows.Add(x, x))

        ' Situação: 
        ' 6 - Desempregados à procura de novo emprego - DLD 
        ' 7 - Desempregados à procura de novo emprego - Não DLD 
        ' 5 - Desempregados à procura do 1º emprego 
        ' 2 - Empregados por conta de outrem - Externos
        ' 1 - Empregados por conta de outrem - Internos
        ' 3 - Empregados por conta própria
        ' 8 - Inactivos - A frequentarem acções de educação ou formação 
        ' 9 - Inactivos - Outros

        UiExtensions.ToList(New String() {
            "0 - Sem Qualificação",
            "1 - Nível 1",
            "2 - Nível 2",
            "3 - Nível 3",
            "4 - Nível 4",
            "5 - Nível 5",
            "6 - Nível 6",
            "7 - Nível 7",
            "8 - Nível 8"}).ForEach(Sub(x) Nqual.Rows.Add(x, x))
        ' Nível de Qualificação 
        '0 - Sem Qualificação 
        '1 - Nível 1 
        '2 - Nível 2 
        '3 - Nível 3
        '4 - Nível 4 
        '5 - Nível 5 
        '6 - Nível 6 
        '7 - Nível 7 
        '8 - Nível 8 

        Dim listSimNao = UiExtensions.ToList(New String() {"S - Sim", "N - Não"})
        ' Each Sim/Não combo is given its own table holding the same two rows.
        listSimNao.ForEach(Sub(x) list.Rows.Add(x, x))
        listSimNao.ForEach(Sub(x) propr.Rows.Add(x, x))
        listSimNao.ForEach(Sub(x) ofert.Rows.Add(x, x))


        Me.cmbHabilitacoes.SetDataSource(habs, "Key", "Value")
        Me.cmbSituacaoFaceEmprego.SetDataSource(Srit, "Key", "Value")
        Me.cmbNivelQualifica.SetDataSource(Nqual, "Key", "Value")
        Me.cmbEstaEstudar.SetDataSource(list, "Key", "Value")
        'Emprego: “Procura Emprego” Deve ser preenchido como 
        '“	Procura emprego após terminada a participação?  
        Me.cmbProcuraEmprego.SetDataSource(propr, "Key", "Value")
        'Recebeu uma Oferta de Emprego
        Me.cmbRecebeuOferta.SetDataSource(ofert, "Key", "Value")
    End Sub

    Private Sub CmdGravar_Click(sender As Object, e As EventArgs) Handles CmdGravar.Click

        Dim [myClass] = New DTO With {
            .Semanas4_Habilitacoes = CStr(cmbHabilitacoes.SelectedValue),
            .Semanas4_SituacaoFaceEmprego = CStr(cmbSituacaoFaceEmprego.SelectedValue),
            .Semanas4_NivelQualificacao = CStr(cmbNivelQualifica.SelectedValue),
            .Semanas4_Estaaestudar = CStr(cmbEstaEstudar.SelectedValue),
            .Semanas4_Procuraempregoaposterminadaaparticipacao = CStr(cmbProcuraEmprego.SelectedValue),
            .Semanas4_RecebeuumaofertadeEmprego = CStr(cmbRecebeuOferta.SelectedValue)}

        Me.Close()
        Me.Dispose()

        ' The DTO was filled before Close and Dispose, so the callback gets the chosen values
        ' without reading the closed form's combos.
        mySaveAct.Invoke([myClass].ToJson())

    End Sub

#End Region

#Region "Classes internas"

    ''' <summary>
    ''' The property names are the JSON keys written by CmdGravar_Click and read back in Populate,
    ''' so renaming one loses that answer in JSON already saved.
    ''' </summary>
    Public Class DTO

        Public Property Semanas4_Habilitacoes As String
        Public Property Semanas4_SituacaoFaceEmprego As String
        Public Property Semanas4_NivelQualificacao As String
        Public Property Semanas4_Estaaestudar As String
        Public Property Semanas4_Procuraempregoaposterminadaaparticipacao As String
        Public Property Semanas4_RecebeuumaofertadeEmprego As String

        ''' <summary>
        ''' Returns True if at least one of the six answers is non-empty. For example, if only
        ''' Habilitações is set to "9 - Doutoramento", it returns True; if all six are left on "--",
        ''' it returns False.
        ''' </summary>
        Public Function HasValues() As Boolean

            Return {Semanas4_Habilitacoes,
                    Semanas4_SituacaoFaceEmprego,
                    Semanas4_NivelQualificacao,
                    Semanas4_Estaaestudar,
                    Semanas4_Procuraempregoaposterminadaaparticipacao,
                    Semanas4_RecebeuumaofertadeEmprego}.Any(Function(x) Not String.IsNullOrEmpty(x))

        End Function

    End Class


#End Region

End Class
