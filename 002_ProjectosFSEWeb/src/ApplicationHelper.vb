' Keeps one ApplicationHelper instance in HttpContext.Application under APPKEY. It describes the
' installation: which course modules exist, configuration switches, the SIGE address and
' availability, and the school name and NIF. Instances can only be made by
' CarregaApplicationHelper, which queries the DAL services and configuration and fills the private
' fields. GetFromApplication returns the stored instance, rebuilding it when absent or when the
' shared Loaded flag is False. Refresh always rebuilds and replaces it. Apart from EscolaNIF,
' NomeEscola and NomePresidente, the public properties are read-only, so values change only
' through a rebuild.
Imports MilaLia.Core.Web.GlobalWeb
Imports ProjectosFSE.DAL
Imports Gizmox.WebGUI.Forms
Imports Gizmox.WebGUI.Common.Resources
Imports Gizmox.WebGUI.Common.Interfaces
Imports MilaLia.Core
Imports MilaLia.Core.Ext
Imports MilaLia.Core.Web

Public Class ApplicationHelper
    Private Const APPKEY As String = "Current_Application_Inovar_FSE"

    Public Shared Sub Refresh()
        ' Builds a fresh instance and stores it, whatever the state of Loaded.
        CarregaApplicationHelper.SetToApplication()
    End Sub
    Public Shared Function GetFromApplication() As ApplicationHelper
        Dim app = CType(System.Web.HttpContext.Current.Application(APPKEY), ApplicationHelper)
        ' Loaded is Shared, so it is per process, while the stored object lives in application
        ' state. A rebuild happens when either is missing.
        If app Is Nothing OrElse Not Loaded Then
            app = CarregaApplicationHelper()
            app.SetToApplication()
        End If
        Return app
    End Function

    ''' <summary>
    ''' Set to True only as the last field-filling step of CarregaApplicationHelper. If a build
    ''' throws earlier, the flag stays False and the next GetFromApplication retries.
    ''' </summary>
    Private Shared Property Loaded As Boolean

    Private Sub SetToApplication()
        System.Web.HttpContext.Current.Application(APPKEY) = Me
    End Sub
    ''' <summary>
    ''' The private constructor forces creation through CarregaApplicationHelper.
    ''' </summary>
    Private Sub New()

    End Sub

    Private Shared Function CarregaApplicationHelper() As ApplicationHelper
        Dim app As New ApplicationHelper
        Dim config = ProjectosFSE.Domain.Factorys.ConfiguracoesFactory.Get()
        Dim serv As New ProjectosFSE.DAL.ProjectosServices()
        app._TemProfissional = serv.CheckExisteProfissional()
        app._TemCEF = serv.CheckExisteBasico()
        app._TemEFA = serv.CheckExisteEFA()
        ' When no configuration exists, all configuration-derived flags stay False, and CnnSIGE
        ' stays Nothing.
        If config IsNot Nothing Then
            ' Each nullable setting is copied only when it has a value. Otherwise the field keeps
            ' the Boolean default False.
            If config.SenhasMarcadas.HasValue Then app._SenhasMarcadas = config.SenhasMarcadas.Value
            If config.SincHorasNaoLectivas.HasValue Then app._SincronizaHorasNaoLectivas = config.SincHorasNaoLectivas.Value
            If config.IncluirFaltasRecuperadas.HasValue Then app._ConsiderarFaltasRecuperadas = config.IncluirFaltasRecuperadas.Value
            If config.IncluirSumariosFCT.HasValue Then app._IncluirSumariosNormaisFCT = (config.IncluirSumariosFCT.Value)
            If config.RecuperacaoPelaDataDaFalta.HasValue Then app._RecuperarPelaDataDaFalta = (config.RecuperacaoPelaDataDaFalta.Value)
            ' A single setting turns on both the personnel and the accounting flags.
            If config.UsaContabPessoal.GetValueOrDefault() Then
                app._TemInovarPessoal = True
                app._TemInovarContabilidade = True
            End If
            app._CnnSIGE = config.EnderecoSIGE
            Dim servSIGE = New ProjectosFSE.DAL.SIGE3Service()
            ' The URL must be set before VerificaTemSIGE3 is read, because the check runs against
            ' that address.
            servSIGE.SetUrl(config.EnderecoSIGE)
            app._TemSIGE3 = servSIGE.VerificaTemSIGE3
        End If
        ' Name and NIF come from the professional school record with id 1 when that module exists.
        ' Otherwise they come from the accounting data, and with neither they stay Nothing.
        If app._TemProfissional Then
            Dim escola As New InovarProfissionalDAL.DAL.Escola(1)
            app.NomeEscola = escola.NomeImpressao
            app.EscolaNIF = escola.Nif.ToString()
        Else
            If app._TemInovarContabilidade Then
                Dim tabela = (New ContabilidadeDAL.DAL.FSEService()).DaDadosEscolaInovarContabilidade()
                ' The table must have at least one row. The name joins columns 0 and 1 with a
                ' space, and the NIF is column 9.
                Dim dr = tabela.Rows(0)
                app.NomeEscola = dr(0) & " " & dr(1)
                app.EscolaNIF = dr(9)
            End If
        End If
        Loaded = True
        ' Runs after Loaded is set, so it runs even though this instance is not yet stored in
        ' application state.
        InitRepo.Refresh()
        Return app
    End Function

    Private _EscolaNIF As String

    Private _NomeEscola As String
    ''' <summary>
    ''' Nothing in this class assigns it; it is set only through its public setter.
    ''' </summary>
    Private _NomePresidente As String
    Private _TemProfissional As Boolean
    Private _TemCEF As Boolean
    Private _TemEFA As Boolean
    Private _TemSIGE3 As Boolean
    Private _SenhasMarcadas As Boolean
    Private _SincronizaHorasNaoLectivas As Boolean
    Private _ConsiderarFaltasRecuperadas As Boolean
    Private _TemInovarPessoal As Boolean
    Private _TemInovarContabilidade As Boolean
    Private _CnnSIGE As String
    Private _IncluirSumariosNormaisFCT As Boolean
    Private _RecuperarPelaDataDaFalta As Boolean
    Public Property EscolaNIF() As String
        Get
            Return _EscolaNIF
        End Get
        Set(ByVal value As String)
            _EscolaNIF = value
        End Set
    End Property

    Public Property NomeEscola() As String
        Get
            Return _NomeEscola
        End Get
        Set(ByVal value As String)
            _NomeEscola = value
        End Set
    End Property

    Public Property NomePresidente() As String
        Get
            Return _NomePresidente
        End Get
        Set(ByVal value As String)
            _NomePresidente = value
        End Set
    End Property

    Public ReadOnly Property TemProfissional() As Boolean
        Get
            Return _TemProfissional
        End Get
    End Property
    Public ReadOnly Property TemCEF() As Boolean
        Get
            Return _TemCEF
        End Get
    End Property
    Public ReadOnly Property TemEFA() As Boolean
        Get
            Return _TemEFA
        End Get
    End Property
    Public ReadOnly Property TemSIGE3() As Boolean
        Get
            Return _TemSIGE3
        End Get
    End Property
    Public ReadOnly Property SenhasMarcadas() As Boolean
        Get
            Return _SenhasMarcadas
        End Get
    End Property
    Public ReadOnly Property SincronizaHorasNaoLectivas() As Boolean
        Get
            Return _SincronizaHorasNaoLectivas
        End Get
    End Property
    Public ReadOnly Property ConsiderarFaltasRecuperadas() As Boolean
        Get
            Return _ConsiderarFaltasRecuperadas
        End Get
    End Property
    Public ReadOnly Property TemInovarPessoal() As Boolean
        Get
            Return _TemInovarPessoal
        End Get
    End Property
    Public ReadOnly Property TemInovarContabilidade() As Boolean
        Get
            Return _TemInovarContabilidade
        End Get
    End Property
    Public ReadOnly Property CnnSIGE() As String
        Get
            Return _CnnSIGE
        End Get
    End Property

    Public ReadOnly Property IncluirSumariosNormaisFCT() As Boolean
        Get
            Return _IncluirSumariosNormaisFCT
        End Get
    End Property

    Public ReadOnly Property RecuperarPelaDataDaFalta() As Boolean
        Get
            Return _RecuperarPelaDataDaFalta
        End Get
    End Property
End Class
