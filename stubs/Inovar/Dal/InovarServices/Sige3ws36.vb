' Stands in for the school-management suite's SIGE3 canteen web-service reference (InovarServices.Sige3ws36):
' a WCF client of the three operations the FSE application calls.
Imports System.Runtime.Serialization
Imports System.ServiceModel

Namespace InovarServices.Sige3ws36

    <DataContract(Namespace:="http://sige3.ws/")>
    Public Class WSUtilizador
        <DataMember> Public Property ID As Long
        <DataMember> Public Property ExternalID As Integer
        <DataMember> Public Property Nome As String
    End Class

    <DataContract(Namespace:="http://sige3.ws/")>
    Public Class WSRefeicao
        <DataMember> Public Property Data As DateTime
        <DataMember> Public Property Consumidas As Integer
    End Class

    <ServiceContract(Namespace:="http://sige3.ws/", Name:="SIGE3WebServiceSoap")>
    Public Interface SIGE3WebServiceSoap
        <OperationContract> Function GetCodeVersion() As String
        <OperationContract> Function GetUtilizadorByExternalID(ByVal externalID As Integer) As WSUtilizador
        <OperationContract> Function GetRefeicoes(ByVal idUtilizador As Long, ByVal dataInicio As DateTime, ByVal dataFim As DateTime) As WSRefeicao()
    End Interface

    ''' <summary>The client; its address is set by the caller (the settings' UrlWebServiceSige).</summary>
    Public Class SIGE3WebServiceSoapClient
        Inherits ClientBase(Of SIGE3WebServiceSoap)
        Implements SIGE3WebServiceSoap

        Public Sub New()
            MyBase.New(New BasicHttpBinding(), New EndpointAddress(If(System.Configuration.ConfigurationManager.AppSettings("UrlWebServiceSige"), "http://127.0.0.1:8036/SIGE3WebService.asmx")))
        End Sub

        Public Function GetCodeVersion() As String Implements SIGE3WebServiceSoap.GetCodeVersion
            Return SemContexto(Function() Channel.GetCodeVersion())
        End Function

        Public Function GetUtilizadorByExternalID(ByVal externalID As Integer) As WSUtilizador Implements SIGE3WebServiceSoap.GetUtilizadorByExternalID
            Return SemContexto(Function() Channel.GetUtilizadorByExternalID(externalID))
        End Function

        Public Function GetRefeicoes(ByVal idUtilizador As Long, ByVal dataInicio As DateTime, ByVal dataFim As DateTime) As WSRefeicao() Implements SIGE3WebServiceSoap.GetRefeicoes
            Return SemContexto(Function() Channel.GetRefeicoes(idUtilizador, dataInicio, dataFim))
        End Function

        ''' <summary>A call waits for its reply, as on .NET; Mono would post the reply to the caller's
        ''' synchronization context, which the waiting UI thread never runs.</summary>
        Private Shared Function SemContexto(Of T)(chamada As Func(Of T)) As T
            Dim contexto = Threading.SynchronizationContext.Current
            Threading.SynchronizationContext.SetSynchronizationContext(Nothing)
            Try
                Return chamada()
            Finally
                Threading.SynchronizationContext.SetSynchronizationContext(contexto)
            End Try
        End Function

    End Class

End Namespace
