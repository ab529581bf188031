Imports System.Globalization
Imports System.Text

Partial Public Module MRelatoriosBasquete

    ''' <summary>Text without accents: "Técnico" gives "Tecnico".</summary>
    Public Function RetiraAcentuacao(ByVal sTexto As String) As String
        Dim sb As New StringBuilder
        For Each c As Char In If(sTexto, "").Normalize(NormalizationForm.FormD)
            If CharUnicodeInfo.GetUnicodeCategory(c) <> UnicodeCategory.NonSpacingMark Then sb.Append(c)
        Next
        Return sb.ToString().Normalize(NormalizationForm.FormC)
    End Function

    ''' <summary>Each word with its first letter upper-case and the rest lower-case.</summary>
    Public Function RetornaStringPrimeiraUpper(ByVal sTexto As String) As String
        Return StrConv(If(sTexto, ""), VbStrConv.ProperCase)
    End Function

    ''' <summary>True when the federation web service answers.</summary>
    Public Function VerificaConexaoInternet() As Boolean
        Try
            Using ws As New ConexaoSqlServer.wsConexaoMMSoapClient()
                Dim req As Net.WebRequest = Net.WebRequest.Create(ws.Endpoint.Address.Uri)
                req.Timeout = 5000
                req.GetResponse().Close()
            End Using
            Return True
        Catch ex As Net.WebException When ex.Response IsNot Nothing
            ex.Response.Close()
            Return True
        Catch
            Return False
        End Try
    End Function

    ''' <summary>
    ''' The master password of the validation dialogs, from the program's settings (SenhaMestra). With none
    ''' set it is a value that no typed password can match.
    ''' </summary>
    Public Function GetSenhaMestra() As String
        Dim sSenha As String = Configuration.ConfigurationManager.AppSettings("SenhaMestra")
        If String.IsNullOrEmpty(sSenha) Then Return vbNullChar & Guid.NewGuid().ToString()
        Return sSenha
    End Function

End Module
