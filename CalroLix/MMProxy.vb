' Configures proxy access for the two SOAP clients using the Host, Porta, Usuario and Senha
' settings. RetornaDomain builds the proxy address. An empty Host means no proxy at all, and each
' SetProxy function then returns a fresh default client. Otherwise the function attaches username
' and Windows credentials to the given client and replaces the process-wide default web proxy.
Option Strict On
Imports System.Net

Module MMProxy

    Private Function RetornaDomain() As String
        Try
            Dim strHost As String = AppConfig.Functions.GetParametro("Host", "")
            Dim strPorta As String = AppConfig.Functions.GetParametro("Porta", "")
            Dim strDomain As String = String.Empty

            If strHost = String.Empty Then Return String.Empty 'Se host não foi informado, prosegue sem usar proxy

            If InStr(strHost, "http://", vbTextCompare) = 0 Then
                strDomain = "http://" & strHost
            Else
                strDomain = strHost
            End If

            If IsNumeric(strPorta) Then
                strDomain = strDomain & ":" & strPorta
            Else
                Throw New Exception("Porta inválida")
            End If

            Return strDomain
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    Public Function SetProxyWS(ByVal ws As ConexaoSqlServer.wsConexaoMMSoapClient) As ConexaoSqlServer.wsConexaoMMSoapClient
        Try
            Dim user As New System.ServiceModel.Description.ClientCredentials

            Dim strUser As String = AppConfig.Functions.GetParametro("Usuario", "")
            Dim strPass As String = AppConfig.Functions.GetParametro("Senha", "")
            Dim strDomain As String = RetornaDomain()

            ' Without a proxy, the ws passed in is ignored and a newly built client with default
            ' configuration is returned. Callers must use the return value.
            If strDomain = String.Empty Then Return New ConexaoSqlServer.wsConexaoMMSoapClient

            user.UserName.UserName = strUser
            user.UserName.Password = strPass

            ' An endpoint's behaviors collection is keyed by type and rejects a second
            ' ClientCredentials, so the existing one is removed before the new one is added.
            ws.ChannelFactory.Endpoint.Behaviors.Remove(GetType(System.ServiceModel.Description.ClientCredentials))
            ws.ChannelFactory.Endpoint.Behaviors.Add(user)
            ws.ChannelFactory.Credentials.Windows.ClientCredential = New System.Net.NetworkCredential(strUser, strPass)
            ' This changes WebRequest.DefaultWebProxy for the whole process, so every later
            ' request that uses the default proxy goes through it, not only this client.
            WebRequest.DefaultWebProxy = New WebProxy(strDomain) With {.Credentials = New NetworkCredential(strUser, strPass)}

            Return ws
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Same steps as SetProxyWS, applied to the other service's client type.
    ''' </summary>
    Public Function SetProxyWSFMF(ByVal ws As wsConexaoCYRERO.wsConexaoMMSoapClient) As wsConexaoCYRERO.wsConexaoMMSoapClient
        Try
            Dim user As New System.ServiceModel.Description.ClientCredentials

            Dim strUser As String = AppConfig.Functions.GetParametro("Usuario", "")
            Dim strPass As String = AppConfig.Functions.GetParametro("Senha", "")
            Dim strDomain As String = RetornaDomain()

            If strDomain = String.Empty Then Return New wsConexaoCYRERO.wsConexaoMMSoapClient

            user.UserName.UserName = strUser
            user.UserName.Password = strPass

            ws.ChannelFactory.Endpoint.Behaviors.Remove(GetType(System.ServiceModel.Description.ClientCredentials))
            ws.ChannelFactory.Endpoint.Behaviors.Add(user)
            ws.ChannelFactory.Credentials.Windows.ClientCredential = New System.Net.NetworkCredential(strUser, strPass)
            WebRequest.DefaultWebProxy = New WebProxy(strDomain) With {.Credentials = New NetworkCredential(strUser, strPass)}

            Return ws
        Catch ex As Exception
            Throw ex

        End Try
    End Function

End Module
