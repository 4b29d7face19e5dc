' Stand-in for the school-management suite's accounting library (ContabilidadeDAL): analytic
' accounting (the cost-centre plan of a school year in five levels, and the classes and subjects
' costs are spread over), read from the accounting database.
Imports ContabilidadeDAL.DALDTOs

Namespace ContabilidadeDAL.DAL

    Public Class ContabilidadeAnaliticaService

        Public Enum TipoEnsino
            Regular = 1
            Profissional = 2
            Recorrente = 3
            EFA = 4
            Apoios = 5
        End Enum

        ''' <summary>
        ''' The cost type of a level-5 cost centre (its code's last digit). Custos and TodosCustos
        ''' stand for any type.
        ''' </summary>
        Public Enum TipoCusto
            Custos = 0
            POC = 3
            TodosCustos = 9
        End Enum

        Public Class InfoNivel
            Public Property CodigoConta As String = ""
            Public Property Descricao As String = ""
            Public Property CodTipoCusto As String = ""
            Public Property IdEscola As Integer
            Public Property IdNivel As Integer
        End Class

        ''' <summary>
        ''' The teaching types a school has; accounts of no type or of support are always kept.
        ''' </summary>
        Friend Shared Function TiposEnsino(Regular As Boolean, Profissional As Boolean, Recorrente As Boolean, Efa As Boolean) As List(Of Integer)
            Dim l As New List(Of Integer) From {0, TipoEnsino.Apoios}
            If Regular Then l.Add(TipoEnsino.Regular)
            If Profissional Then l.Add(TipoEnsino.Profissional)
            If Recorrente Then l.Add(TipoEnsino.Recorrente)
            If Efa Then l.Add(TipoEnsino.EFA)
            Return l
        End Function

        Friend Shared Function PlanoDoAno(AnoLetivo As Integer, Tipos As List(Of Integer)) As DataTable
            Dim dt = Q("SELECT * FROM C_PlanoAnalitico WHERE AnoLetivo = @p0 ORDER BY Conta", AnoLetivo)
            For Each r As DataRow In dt.Select()
                If Not Tipos.Contains(Valor(Of Integer)(r, "TipoEnsino")) Then r.Delete()
            Next
            dt.AcceptChanges()
            Return dt
        End Function

        ''' <summary>
        ''' Fills one list of cost centres per level (grau) for the school year.
        ''' </summary>
        Public Sub CarregaDadosNiveis(AnoEconomico As Integer, ByRef Nivel1 As List(Of InfoNivel), ByRef Nivel2 As List(Of InfoNivel), ByRef Nivel3 As List(Of InfoNivel),
                                      ByRef Nivel4 As List(Of InfoNivel), ByRef Nivel5 As List(Of InfoNivel),
                                      TemRegular As Boolean, TemProfissional As Boolean, TemEfa As Boolean, TemRecorrente As Boolean)
            Dim niveis = {New List(Of InfoNivel), New List(Of InfoNivel), New List(Of InfoNivel), New List(Of InfoNivel), New List(Of InfoNivel)}
            For Each r As DataRow In PlanoDoAno(AnoEconomico, TiposEnsino(TemRegular, TemProfissional, TemRecorrente, TemEfa)).Rows
                Dim grau = Valor(Of Integer)(r, "Grau")
                If grau < 1 OrElse grau > 5 Then Continue For
                niveis(grau - 1).Add(New InfoNivel With {.CodigoConta = Valor(Of String)(r, "Conta", ""), .Descricao = Valor(Of String)(r, "Descricao", ""),
                                                         .CodTipoCusto = CStr(Valor(Of Integer)(r, "TipoCusto")), .IdEscola = Valor(Of Integer)(r, "IdEscola"),
                                                         .IdNivel = Valor(Of Integer)(r, "IdNivel")})
            Next
            Nivel1 = niveis(0) : Nivel2 = niveis(1) : Nivel3 = niveis(2) : Nivel4 = niveis(3) : Nivel5 = niveis(4)
        End Sub

        ''' <summary>
        ''' The general-accounting account a cost under the level-1 centre Conta, of cost type
        ''' CodTipoCusto, is reflected in (from the latest plan that has one); "" when none.
        ''' </summary>
        Public Shared Function DevContaRefletida(Conta As String, CodTipoCusto As String) As String
            Dim tipo As Integer
            If Not Integer.TryParse(CodTipoCusto, tipo) Then Return ""
            Dim dt = Q("SELECT ContaRefletida FROM C_PlanoAnalitico WHERE Grau = 5 AND Conta LIKE @p0 AND TipoCusto = @p1 AND ContaRefletida <> '' ORDER BY AnoLetivo DESC", Conta & "%", tipo)
            If dt.Rows.Count = 0 Then Return ""
            Return Valor(Of String)(dt.Rows(0), "ContaRefletida", "")
        End Function

    End Class

    Public Class TurmasDisciplinasService

        Private ReadOnly _apenasComAlunos As Boolean

        Public Sub New(ApenasComAlunos As Boolean)
            _apenasComAlunos = ApenasComAlunos
        End Sub

        Friend Shared Function CarregaRelacao(AnoLetivo As Integer, Tipos As List(Of Integer), ApenasComAlunos As Boolean) As List(Of DTORelacaoTurmasDisciplinas)
            Dim l As New List(Of DTORelacaoTurmasDisciplinas)
            For Each r As DataRow In Q("SELECT * FROM C_TurmaDisciplina WHERE AnoLetivo = @p0 ORDER BY NomeTurma, NomeDisciplina", AnoLetivo).Rows
                Dim tipo = Valor(Of Integer)(r, "TipoEnsino")
                If Not Tipos.Contains(tipo) Then Continue For
                If ApenasComAlunos AndAlso Valor(Of Integer)(r, "NumAlunos") <= 0 Then Continue For
                l.Add(New DTORelacaoTurmasDisciplinas With {.PkTabela = Valor(Of Integer)(r, "PK_TurmaDisciplina"), .AnoLetivo = AnoLetivo, .TipoEnsino = CType(tipo, ContabilidadeAnaliticaService.TipoEnsino),
                      .IdEscola = Valor(Of Integer)(r, "IdEscola"), .IdNivel = Valor(Of Integer)(r, "IdNivel"), .IdTurma = Valor(Of Integer)(r, "IdTurma"),
                      .NomeTurma = Valor(Of String)(r, "NomeTurma", ""), .IdAnoEscolar = Valor(Of Integer)(r, "IdAnoEscolar"),
                      .IdDisciplina = Valor(Of Integer)(r, "IdDisciplina"), .NomeDisciplina = Valor(Of String)(r, "NomeDisciplina", ""),
                      .NumAlunos = Valor(Of Integer)(r, "NumAlunos")})
            Next
            Return l
        End Function

        ''' <summary>
        ''' The classes and subjects of the school year for the school's teaching types. Without
        ''' ComDisciplinas, the subjects are left out.
        ''' </summary>
        Public Function GetDisciplinasTurmasAlunos(AnoLetivo As Integer, TemRegular As Boolean, TemProfissional As Boolean, TemRecorrente As Boolean, TemEfa As Boolean, ComDisciplinas As Boolean) As DTOTurmasDisciplinas
            Dim relacao = CarregaRelacao(AnoLetivo, ContabilidadeAnaliticaService.TiposEnsino(TemRegular, TemProfissional, TemRecorrente, TemEfa), _apenasComAlunos)
            If Not ComDisciplinas Then relacao.ForEach(Sub(x) x.IdDisciplina = 0)
            Return New DTOTurmasDisciplinas(relacao)
        End Function

    End Class

    Public Class PlanoAnaliticoService

        ''' <summary>
        ''' The analytic plan of the school year by account code. Each account carries the names of
        ''' its ancestors; with CarregaTurmas, accounts of a teaching type carry the classes (and
        ''' their subjects) of their school and level. Without TodosOsGraus only level-5 accounts.
        ''' </summary>
        Public Function GetDicContaPlanoAnalitico(IdEscola As Integer, AnoLetivo As Integer, TemRegular As Boolean, TemProfissional As Boolean, TemRecorrente As Boolean, TemEfa As Boolean,
                                                  CarregaTurmas As Boolean, TodosOsGraus As Boolean) As Dictionary(Of String, DTOPlanoAnalitico)
            Dim tipos = ContabilidadeAnaliticaService.TiposEnsino(TemRegular, TemProfissional, TemRecorrente, TemEfa)
            Dim plano = ContabilidadeAnaliticaService.PlanoDoAno(AnoLetivo, tipos)
            Dim relacao = If(CarregaTurmas, TurmasDisciplinasService.CarregaRelacao(AnoLetivo, tipos, False), New List(Of DTORelacaoTurmasDisciplinas))
            Dim contas As New Dictionary(Of String, Tuple(Of Integer, String))
            For Each r As DataRow In plano.Rows
                contas(Valor(Of String)(r, "Conta", "")) = Tuple.Create(Valor(Of Integer)(r, "Grau"), Valor(Of String)(r, "Descricao", ""))
            Next

            Dim d As New Dictionary(Of String, DTOPlanoAnalitico)
            For Each r As DataRow In plano.Rows
                If Valor(Of Integer)(r, "FK_Escola", 1) <> IdEscola Then Continue For
                Dim grau = Valor(Of Integer)(r, "Grau")
                If Not TodosOsGraus AndAlso grau <> 5 Then Continue For
                Dim conta = Valor(Of String)(r, "Conta", "")
                Dim p As New DTOPlanoAnalitico With {.Conta = conta, .Grau = grau, .CustoIndireto = Valor(Of Boolean)(r, "CustoIndireto"), .ContaRefletida = Valor(Of String)(r, "ContaRefletida", "")}
                Dim nomes(4) As String
                For Each c In contas
                    Dim g = c.Value.Item1
                    If g >= 1 AndAlso g <= grau AndAlso conta.StartsWith(c.Key) Then nomes(g - 1) = c.Value.Item2
                Next
                p.PrimeiroNivel = If(nomes(0), "") : p.SegundoNivel = If(nomes(1), "") : p.TerceiroNivel = If(nomes(2), "")
                p.QuartoNivel = If(nomes(3), "") : p.QuintoNivel = If(nomes(4), "")

                p.Tipo.TipoCusto = CType(Valor(Of Integer)(r, "TipoCusto"), ContabilidadeAnaliticaService.TipoCusto)
                p.Tipo.TipoEnsino = CType(Valor(Of Integer)(r, "TipoEnsino"), ContabilidadeAnaliticaService.TipoEnsino)
                p.Tipo.IdEscola = Valor(Of Integer)(r, "IdEscola")
                p.Tipo.IdNivelEnsino = Valor(Of Integer)(r, "IdNivel")
                If p.Tipo.TipoEnsino <> 0 Then
                    Dim turmas = New DTOTurmasDisciplinas(relacao).GetTurmasDisciplinasAlunos(p.Tipo.IdEscola, p.Tipo.IdNivelEnsino, p.Tipo.TipoEnsino, False)
                    For Each t In turmas.ListaTurmas
                        Dim idTurma = t.IdTurma
                        p.Tipo.LstTurmasDisciplinas.Add(New DTOPlanoAnalitico.TurmaDisciplinas With {.Turma = t, .LstDisciplinhas = turmas.ListaDisciplinas.FindAll(Function(x) x.IdTurma = idTurma)})
                    Next
                    p.Tipo.NumAlunos = turmas.NumAlunos
                End If
                d(conta) = p
            Next
            Return d
        End Function

        ''' <summary>
        ''' Every subject of every class of the school year, with the class's pupils.
        ''' </summary>
        Public Function GetRelacaoTurmasDisciplinas(AnoLetivo As Integer, ApenasComAlunos As Boolean) As List(Of DTORelacaoTurmasDisciplinas)
            Return TurmasDisciplinasService.CarregaRelacao(AnoLetivo, ContabilidadeAnaliticaService.TiposEnsino(True, True, True, True), ApenasComAlunos)
        End Function

    End Class

End Namespace
