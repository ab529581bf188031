' Stand-in for Microsoft CDO for Windows 2000 (COM class "CDO.Message", cdosys.dll), written for the callers
' MSistema.SendMail_CDO (006), which create it late-bound with CreateObject("CDO.Message"). Under Mono,
' CreateObject finds this class by its ProgId in the caller's folder.
' Members used: Configuration.Fields(name).Value, Configuration.Fields.Update, To, From, Cc, BCC, Subject,
' HTMLBody, AddAttachment(path), Send. Send hands the mail to System.Net.Mail.SmtpClient at the server named by
' the field ".../smtpserver" ("host" or "host:port", port 25 when absent), as saved by Fields.Update.
Imports System.Net.Mail
Imports System.Runtime.InteropServices

Namespace CDO

    <ProgId("CDO.Message")>
    Public Class Message

        Public ReadOnly Property Configuration As New Configuration
        Public Property [To] As String
        Public Property From As String
        Public Property Cc As String
        Public Property BCC As String
        Public Property Subject As String
        Public Property HTMLBody As String
        Private ReadOnly Anexos As New List(Of String)

        ''' <summary>Attaches a file; a missing file raises an error now, as CDO does.</summary>
        Public Sub AddAttachment(ByVal sArquivo As String)
            If Not IO.File.Exists(sArquivo) Then Throw New IO.FileNotFoundException("Anexo não encontrado", sArquivo)
            Anexos.Add(sArquivo)
        End Sub

        Public Sub Send()
            Dim sServidor() As String = CStr(Configuration.Fields.Salvo("http://schemas.microsoft.com/cdo/configuration/smtpserver")).Split(":"c)
            Using oMail As New MailMessage()
                oMail.From = New MailAddress(From)
                Lista(oMail.To, [To])
                Lista(oMail.CC, Cc)
                Lista(oMail.Bcc, BCC)
                oMail.Subject = Subject
                oMail.Body = HTMLBody
                oMail.IsBodyHtml = True
                For Each sArquivo As String In Anexos
                    oMail.Attachments.Add(New Attachment(sArquivo))
                Next
                Using oSmtp As New SmtpClient(sServidor(0), If(sServidor.Length > 1, CInt(sServidor(1)), 25))
                    oSmtp.Send(oMail)
                End Using
            End Using
        End Sub

        Private Shared Sub Lista(ByVal oLista As MailAddressCollection, ByVal sEnderecos As String)
            If Not String.IsNullOrEmpty(sEnderecos) Then oLista.Add(sEnderecos.Replace(";", ","))
        End Sub

    End Class

    Public Class Configuration
        Public ReadOnly Property Fields As New Fields
    End Class

    ''' <summary>Settings by name; Send sees only what Update saved.</summary>
    Public Class Fields
        Private ReadOnly Campos As New Dictionary(Of String, Field)
        Friend Salvo As New Dictionary(Of String, Object)

        Default Public ReadOnly Property Item(ByVal sNome As String) As Field
            Get
                If Not Campos.ContainsKey(sNome) Then Campos(sNome) = New Field
                Return Campos(sNome)
            End Get
        End Property

        Public Sub Update()
            Salvo = Campos.ToDictionary(Function(c) c.Key, Function(c) c.Value.Value)
        End Sub
    End Class

    Public Class Field
        Public Property Value As Object
    End Class

End Namespace
