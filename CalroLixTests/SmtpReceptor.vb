' Runs a loopback SMTP listener on a port the system picks, and records each message delivered to
' it. The constructor starts listening and starts a background thread. Aceitar serves one
' connection at a time, and Atender answers each command, adding each finished DATA body to
' Mensagens under a lock on that list. Dispose stops the listener, and the exception that raises
' ends the accept loop.
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Text.RegularExpressions

''' <summary>
''' A small SMTP server on 127.0.0.1 (a free port) that accepts every message and keeps it, for the mail tests
''' and the example. Servidor is "127.0.0.1:port", the form SendMail and the CDO stand-in take.
''' </summary>
Public Class SmtpReceptor
    Implements IDisposable

    Public Class Mensagem
        Public De As String
        Public Para As New List(Of String)
        Public Dados As String

        ''' <summary>File names of the MIME attachments.</summary>
        Public Function Anexos() As List(Of String)
            ' Takes what follows each filename= up to a quote, semicolon or line break, so
            ' filename="a.pdf" and filename=a.pdf both give a.pdf.
            Return Regex.Matches(Dados, "filename=""?([^"";\r\n]+)").Cast(Of Match)().Select(Function(m) m.Groups(1).Value).ToList()
        End Function
    End Class

    ''' <summary>
    ''' Port 0 lets the system choose a free port at Start; Servidor reads the real port back from
    ''' LocalEndpoint.
    ''' </summary>
    Private ReadOnly oOuvinte As New TcpListener(IPAddress.Loopback, 0)
    Public ReadOnly Mensagens As New List(Of Mensagem)

    Public Sub New()
        oOuvinte.Start()
        Dim t As New Threading.Thread(AddressOf Aceitar) With {.IsBackground = True}
        t.Start()
    End Sub

    Public ReadOnly Property Servidor As String
        Get
            Return "127.0.0.1:" & CType(oOuvinte.LocalEndpoint, IPEndPoint).Port
        End Get
    End Property

    Private Sub Aceitar()
        Try
            Do
                ' Connections are served one after another, so a second client waits until the
                ' first sends QUIT or closes.
                Using oCliente As TcpClient = oOuvinte.AcceptTcpClient()
                    Atender(oCliente.GetStream())
                End Using
            Loop
        Catch ex As Exception
            ' listener stopped
        End Try
    End Sub

    Private Sub Atender(ByVal oFluxo As NetworkStream)
        Dim oLer As New StreamReader(oFluxo)
        Dim oEscrever As New StreamWriter(oFluxo) With {.AutoFlush = True, .NewLine = vbCrLf}
        Dim oMsg As New Mensagem
        oEscrever.WriteLine("220 127.0.0.1 SMTP")
        Do
            Dim sLinha As String = oLer.ReadLine()
            If sLinha Is Nothing Then Exit Do
            Dim sCmd As String = sLinha.ToUpperInvariant()
            If sCmd.StartsWith("MAIL FROM:") Then
                ' Commands are matched on the upper-cased copy, but addresses come from the
                ' original line: Substring(10) skips "MAIL FROM:" and Trim turns " <a@b>" into
                ' "a@b".
                oMsg = New Mensagem With {.De = sLinha.Substring(10).Trim(" "c, "<"c, ">"c)}
                oEscrever.WriteLine("250 OK")
            ElseIf sCmd.StartsWith("RCPT TO:") Then
                oMsg.Para.Add(sLinha.Substring(8).Trim(" "c, "<"c, ">"c))
                oEscrever.WriteLine("250 OK")
            ElseIf sCmd = "DATA" Then
                oEscrever.WriteLine("354 End with <CRLF>.<CRLF>")
                Dim oDados As New Text.StringBuilder
                Do
                    sLinha = oLer.ReadLine()
                    If sLinha Is Nothing OrElse sLinha = "." Then Exit Do
                    ' A lone "." ends the body, and a line sent as "..x" is stored as ".x".
                    oDados.Append(If(sLinha.StartsWith(".."), sLinha.Substring(1), sLinha)).Append(vbCrLf)
                Loop
                oMsg.Dados = oDados.ToString()
                SyncLock Mensagens
                    Mensagens.Add(oMsg)
                End SyncLock
                oEscrever.WriteLine("250 OK")
            ElseIf sCmd = "QUIT" Then
                oEscrever.WriteLine("221 Bye")
                Exit Do
            Else
                oEscrever.WriteLine("250 OK") ' HELO, EHLO, RSET, NOOP
            End If
        Loop
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        oOuvinte.Stop()
    End Sub

End Class
