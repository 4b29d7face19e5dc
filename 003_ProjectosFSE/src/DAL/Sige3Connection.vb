' Shares one SIGE3 web-service client across all instances and rebuilds it once it is ten minutes
' old. On each call it adds an authentication token header to the current operation context.
Imports InovarServices

Namespace DAL
Public Class Sige3Connection

    Private Shared wsS3 As Sige3ws36.SIGE3WebServiceSoapClient = Nothing
    Private Shared wsS3OpenConnectionTime As Date = Nothing
    Public Function OpenConnection(URL As String) As Sige3ws36.SIGE3WebServiceSoapClient
        Dim minutesDifference As Long = 0

        If wsS3OpenConnectionTime = Nothing Then
            wsS3OpenConnectionTime = Now()
        End If
        ' Age is measured from the last creation, not the last use. A client created at 9:00 and
        ' called at 9:12 gives 12, so the timestamp resets and the client is rebuilt.
        minutesDifference = DateDiff(DateInterval.Minute, wsS3OpenConnectionTime, Now())
        If Not minutesDifference < 10 Then
            wsS3OpenConnectionTime = Now()
        End If


        If wsS3 Is Nothing OrElse Not minutesDifference < 10 Then
            If wsS3 IsNot Nothing Then
                Try
                    ' If Close throws, Abort tears the channel down instead.
                    wsS3.Close()
                Catch
                    wsS3.Abort()
                End Try
            End If
            wsS3 = New Sige3ws36.SIGE3WebServiceSoapClient
            wsS3.Endpoint.Address = New ServiceModel.EndpointAddress(URL)
        End If

        Try
            Dim login = System.Configuration.ConfigurationManager.AppSettings("LoginWebServiceSige")
            Dim pass = System.Configuration.ConfigurationManager.AppSettings("PasswordWebServiceSige")

            If URL.StartsWith("https", StringComparison.OrdinalIgnoreCase) Then



                DirectCast(wsS3.Endpoint.Binding, ServiceModel.BasicHttpBinding).Security.Mode = ServiceModel.BasicHttpSecurityMode.Transport
            End If

            Dim ctx = New ServiceModel.OperationContextScope(wsS3.InnerChannel)
            Dim httpProp = New ServiceModel.Channels.HttpRequestMessageProperty()
            ' The token is built from the LoginWebServiceSige and PasswordWebServiceSige app
            ' settings.
            httpProp.Headers("token") = InovarServices.SigeAutentication.GenerateToken(login, pass)
            ServiceModel.OperationContext.Current.OutgoingMessageProperties.Add(ServiceModel.Channels.HttpRequestMessageProperty.Name, httpProp)

        Catch ex As Exception
            ' Any failure here, such as a binding that is not BasicHttpBinding, yields a fresh
            ' client that is returned without the token header.
            wsS3.Abort()
            wsS3 = New Sige3ws36.SIGE3WebServiceSoapClient
            wsS3.Endpoint.Address = New ServiceModel.EndpointAddress(URL)
        End Try

        Return wsS3
    End Function
End Class
End Namespace
