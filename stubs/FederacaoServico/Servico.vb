' Stand-in for the federation web service that CalroLix calls: the wsConexaoMM contract at the national URL
' and at the federation-10 "CYRERO" URL, and the wsgrey service. A console host on 127.0.0.1 that reads SOAP
' 1.1 document/literal wrapped requests (Action http://tempuri.org/<Op>) and answers them from a SQLite
' database made fresh at every start from the shipped schema (schema.sql, referencia.sql) and seed.sql.
' Settings (URLs, folders, chunk size, served version) are the appSettings of FederacaoServico.exe.config.
Imports System.Configuration
Imports System.Data.SQLite
Imports System.Globalization
Imports System.IO.Compression
Imports System.Net
Imports System.Text
Imports System.Xml.Serialization

Public Module Servico

    Private Const NS As String = "http://tempuri.org/"
    Private Const SOAP As String = "http://schemas.xmlsoap.org/soap/envelope/"
    Private ReadOnly oRotas As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
    Private ReadOnly oSerializadores As New Dictionary(Of String, XmlSerializer)
    Friend sBanco, sPastaSchema, sJogos, sArquivos, sLogEmail As String
    Friend iFatia, iFedCYRERO As Integer
    Friend ReadOnly asReferencia As New List(Of String)

    Public Sub Main()
        Threading.Thread.CurrentThread.CurrentCulture = New CultureInfo("pt-BR")
        Preparar()
        Dim oOuvinte As New HttpListener()
        For Each sChave As String In {"UrlNacional", "UrlCYRERO", "UrlGrey"}
            Dim oUri As New Uri(Cfg(sChave, ""))
            oRotas(oUri.AbsolutePath) = sChave
            Dim sPrefixo As String = oUri.GetLeftPart(UriPartial.Authority) & "/"
            If Not oOuvinte.Prefixes.Contains(sPrefixo) Then oOuvinte.Prefixes.Add(sPrefixo)
            Console.WriteLine(sChave & ": " & oUri.ToString())
        Next
        oOuvinte.Start()
        Console.WriteLine("FederacaoServico pronto. Banco: " & sBanco)
        Do
            Dim oCtx As HttpListenerContext = oOuvinte.GetContext()
            Try
                Atender(oCtx)
            Catch ex As Exception
                Console.WriteLine("  erro na resposta: " & ex.Message)
            End Try
        Loop
    End Sub

    Friend Function Cfg(ByVal sChave As String, ByVal sPadrao As String) As String
        Dim s As String = ConfigurationManager.AppSettings(sChave)
        Return If(String.IsNullOrEmpty(s), sPadrao, s)
    End Function

    Private Function Pasta(ByVal sCaminho As String) As String
        Return Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, sCaminho))
    End Function

    ' Makes the data folder afresh: the database (schema, reference rows, seed), the game files folder,
    ' the file store (uploads, update zip) and the e-mail log.
    Private Sub Preparar()
        Dim sDados As String = Pasta(Cfg("PastaDados", "Dados"))
        If Directory.Exists(sDados) Then Directory.Delete(sDados, True)
        sJogos = Path.Combine(sDados, "Jogos")
        sArquivos = Path.Combine(sDados, "Repositorio")
        Directory.CreateDirectory(sJogos)
        Directory.CreateDirectory(sArquivos)
        sLogEmail = Path.Combine(sDados, "email.log")
        sBanco = Path.Combine(sDados, "federacao.db")
        sPastaSchema = Pasta(Cfg("PastaSchema", "."))
        iFatia = CInt(Cfg("TamanhoFatia", "81920"))
        iFedCYRERO = CInt(Cfg("FederacaoCYRERO", "10"))
        Using cn As SQLiteConnection = Conectar(sBanco)
            Script(cn, Path.Combine(sPastaSchema, "schema.sql"))
            Script(cn, Path.Combine(sPastaSchema, "referencia.sql"))
            For Each sTabela As String In Tabelas(cn)
                Using cmd As New SQLiteCommand("SELECT COUNT(*) FROM """ & sTabela & """", cn)
                    If CLng(cmd.ExecuteScalar()) > 0 Then asReferencia.Add(sTabela)
                End Using
            Next
            Script(cn, Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "seed.sql"))
        End Using
        ' seed.sql holds the plain passwords; they are kept as GALRANIA.Security.EncryptString, as the client sends them.
        Dim oSeg As New GALRANIA.Security()
        For Each dr As DataRow In Tabela("u", "SELECT COD_USUARIO, DSC_SENHA FROM USUARIO WHERE ifnull(DSC_SENHA,'') <> ''").Rows
            Executar("UPDATE USUARIO SET DSC_SENHA = @p0 WHERE COD_USUARIO = @p1", oSeg.EncryptString(CStr(dr(1))), dr(0))
        Next
        ' The update zip served by RetornaTamanhoPath/DownloadVersao as CalroLix\CalroLix_<version>.zip.
        Dim sOrigem As String = Cfg("PastaAtualizacao", "")
        If sOrigem <> "" AndAlso Directory.Exists(Pasta(sOrigem)) Then
            Dim sZip As String = CaminhoArquivo("CalroLix\CalroLix_" & CStr(Versoes().Rows(0)(0)) & ".zip")
            Directory.CreateDirectory(Path.GetDirectoryName(sZip))
            ZipFile.CreateFromDirectory(Pasta(sOrigem), sZip)
            Console.WriteLine("Atualização: " & sZip)
        End If
    End Sub

    Friend Function Conectar(ByVal sArquivo As String) As SQLiteConnection
        Dim cn As New SQLiteConnection("Data Source=" & sArquivo & ";Version=3;")
        cn.Open()
        Return cn
    End Function

    Friend Sub Script(ByVal cn As SQLiteConnection, ByVal sArquivo As String)
        If Not File.Exists(sArquivo) Then
            Console.WriteLine("Aviso: " & sArquivo & " não encontrado.")
            Return
        End If
        Using cmd As New SQLiteCommand(File.ReadAllText(sArquivo), cn)
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    Friend Function Tabelas(ByVal cn As SQLiteConnection, Optional ByVal sBase As String = "main") As List(Of String)
        Dim lst As New List(Of String)
        Using cmd As New SQLiteCommand("SELECT name FROM " & sBase & ".sqlite_master WHERE type = 'table' AND name NOT LIKE 'sqlite_%'", cn)
            Using rd As SQLiteDataReader = cmd.ExecuteReader()
                While rd.Read()
                    lst.Add(rd.GetString(0))
                End While
            End Using
        End Using
        Return lst
    End Function

    Private Sub Parametros(ByVal cmd As SQLiteCommand, ByVal aValores As Object())
        For i As Integer = 0 To aValores.Length - 1
            cmd.Parameters.AddWithValue("@p" & i, If(aValores(i), DBNull.Value))
        Next
    End Sub

    ' A query of the federation database as a named DataTable (names as the callers read them).
    Friend Function Tabela(ByVal sNome As String, ByVal sSql As String, ByVal ParamArray aValores As Object()) As DataTable
        Using cn As SQLiteConnection = Conectar(sBanco), cmd As New SQLiteCommand(sSql, cn)
            Parametros(cmd, aValores)
            Dim dt As New DataTable(sNome)
            Using da As New SQLiteDataAdapter(cmd)
                da.Fill(dt)
            End Using
            Return dt
        End Using
    End Function

    Friend Function Executar(ByVal sSql As String, ByVal ParamArray aValores As Object()) As Integer
        Using cn As SQLiteConnection = Conectar(sBanco), cmd As New SQLiteCommand(sSql, cn)
            Parametros(cmd, aValores)
            Return cmd.ExecuteNonQuery()
        End Using
    End Function

    ' A path of the file store from a client path such as "Backup\Banco_F1_5_User_x.db" (no way out of it).
    Friend Function CaminhoArquivo(ByVal sRelativo As String) As String
        Dim aPartes = (If(sRelativo, "")).Replace("\"c, "/"c).Split("/"c).Where(Function(s) s <> "" AndAlso s <> "." AndAlso s <> "..")
        Return Path.Combine(sArquivos, String.Join(Path.DirectorySeparatorChar, aPartes))
    End Function

    ' Up to iTamanho bytes of a file from an offset; empty at or past the end.
    Friend Function Fatia(ByVal sArquivo As String, ByVal lInicio As Long, ByVal iTamanho As Integer) As Byte()
        If Not File.Exists(sArquivo) Then Return New Byte() {}
        Using fs As New FileStream(sArquivo, FileMode.Open, FileAccess.Read, FileShare.ReadWrite)
            If lInicio < 0 OrElse lInicio >= fs.Length Then Return New Byte() {}
            Dim b(CInt(Math.Min(iTamanho, fs.Length - lInicio)) - 1) As Byte
            fs.Position = lInicio
            Dim iLido As Integer = 0
            While iLido < b.Length
                Dim n As Integer = fs.Read(b, iLido, b.Length - iLido)
                If n <= 0 Then Exit While
                iLido += n
            End While
            Return b
        End Using
    End Function

    Friend Sub Email(ByVal sPara As String, ByVal sAssunto As String, ByVal sCorpo As String)
        File.AppendAllText(sLogEmail, "Data: " & Now.ToString("dd/MM/yyyy HH:mm:ss") & vbLf & "Para: " & sPara & vbLf &
                           "Assunto: " & sAssunto & vbLf & vbLf & sCorpo & vbLf & New String("-"c, 60) & vbLf, New UTF8Encoding(False))
        Console.WriteLine("  e-mail para " & sPara & ": " & sAssunto)
    End Sub

    ' ---- SOAP ----

    Private Sub Atender(ByVal oCtx As HttpListenerContext)
        Dim sRota As String = Nothing
        If oCtx.Request.HttpMethod <> "POST" OrElse Not oRotas.TryGetValue(oCtx.Request.Url.AbsolutePath, sRota) Then
            Responder(oCtx, 404, Encoding.UTF8.GetBytes("FederacaoServico: SOAP 1.1 (POST) em " & String.Join(", ", oRotas.Keys)), "text/plain; charset=utf-8")
            Return
        End If
        Dim aResposta As Byte()
        Dim iStatus As Integer = 200
        Try
            Dim xCorpo As XElement
            Using s As Stream = oCtx.Request.InputStream
                xCorpo = XDocument.Load(s).Root.Element(XName.Get("Body", SOAP)).Elements().First()
            End Using
            Dim sOp As String = xCorpo.Name.LocalName
            Dim p As New Dictionary(Of String, XElement)(StringComparer.OrdinalIgnoreCase)
            For Each x As XElement In xCorpo.Elements()
                p(x.Name.LocalName) = x
            Next
            Console.WriteLine(Now.ToString("HH:mm:ss") & " " & sRota.Substring(3) & " " & sOp)
            Dim aResultado As Object() = If(sRota = "UrlGrey", Grey(sOp, p), Conexao(sOp, p, If(sRota = "UrlCYRERO", iFedCYRERO, 0)))
            aResposta = Envelope(Sub(w)
                                     w.WriteStartElement(sOp & "Response", NS)
                                     For i As Integer = 0 To aResultado.Length - 1 Step 2
                                         Escrever(w, CStr(aResultado(i)), aResultado(i + 1))
                                     Next
                                     w.WriteEndElement()
                                 End Sub)
        Catch ex As Exception
            Console.WriteLine("  falha: " & ex.Message)
            iStatus = 500
            aResposta = Envelope(Sub(w)
                                     w.WriteStartElement("s", "Fault", SOAP)
                                     w.WriteElementString("faultcode", "s:Server")
                                     w.WriteElementString("faultstring", ex.Message)
                                     w.WriteElementString("detail", "")
                                     w.WriteEndElement()
                                 End Sub)
        End Try
        Responder(oCtx, iStatus, aResposta, "text/xml; charset=utf-8")
    End Sub

    Private Sub Responder(ByVal oCtx As HttpListenerContext, ByVal iStatus As Integer, ByVal aCorpo As Byte(), ByVal sTipo As String)
        oCtx.Response.StatusCode = iStatus
        oCtx.Response.ContentType = sTipo
        oCtx.Response.ContentLength64 = aCorpo.Length
        oCtx.Response.OutputStream.Write(aCorpo, 0, aCorpo.Length)
        oCtx.Response.OutputStream.Close()
    End Sub

    Private Function Envelope(ByVal oCorpo As Action(Of XmlWriter)) As Byte()
        Using ms As New MemoryStream()
            Using w As XmlWriter = XmlWriter.Create(ms, New XmlWriterSettings With {.Encoding = New UTF8Encoding(False)})
                w.WriteStartElement("s", "Envelope", SOAP)
                w.WriteStartElement("s", "Body", SOAP)
                oCorpo(w)
                w.WriteEndElement()
                w.WriteEndElement()
            End Using
            Return ms.ToArray()
        End Using
    End Function

    ' One result or out value as the XmlSerializer of the client expects it.
    Private Sub Escrever(ByVal w As XmlWriter, ByVal sNome As String, ByVal oValor As Object)
        If oValor Is Nothing Then Return
        If TypeOf oValor Is DataTable OrElse TypeOf oValor Is DataSet Then
            Dim sChave As String = oValor.GetType().Name & ":" & sNome
            If Not oSerializadores.ContainsKey(sChave) Then
                oSerializadores(sChave) = New XmlSerializer(oValor.GetType(), New XmlRootAttribute(sNome) With {.Namespace = NS})
            End If
            oSerializadores(sChave).Serialize(w, oValor)
        ElseIf TypeOf oValor Is Byte() Then
            w.WriteElementString(sNome, NS, Convert.ToBase64String(DirectCast(oValor, Byte())))
        ElseIf TypeOf oValor Is String() Then
            w.WriteStartElement(sNome, NS)
            For Each s As String In DirectCast(oValor, String())
                w.WriteElementString("string", NS, s)
            Next
            w.WriteEndElement()
        ElseIf TypeOf oValor Is Boolean Then
            w.WriteElementString(sNome, NS, XmlConvert.ToString(CBool(oValor)))
        Else
            w.WriteElementString(sNome, NS, Convert.ToString(oValor, CultureInfo.InvariantCulture))
        End If
    End Sub

    ' Request values by element name.
    Friend Function S(ByVal p As Dictionary(Of String, XElement), ByVal sNome As String) As String
        Dim x As XElement = Nothing
        Return If(p.TryGetValue(sNome, x), x.Value, Nothing)
    End Function

    Friend Function N(ByVal p As Dictionary(Of String, XElement), ByVal sNome As String) As Long
        Dim v As String = S(p, sNome)
        Return If(String.IsNullOrEmpty(v), 0, XmlConvert.ToInt64(v.Trim()))
    End Function

    Friend Function B(ByVal p As Dictionary(Of String, XElement), ByVal sNome As String) As Boolean
        Dim v As String = S(p, sNome)
        Return Not String.IsNullOrEmpty(v) AndAlso XmlConvert.ToBoolean(v.Trim())
    End Function

    Friend Function Bytes(ByVal p As Dictionary(Of String, XElement), ByVal sNome As String) As Byte()
        Dim v As String = S(p, sNome)
        Return If(String.IsNullOrEmpty(v), New Byte() {}, Convert.FromBase64String(v))
    End Function

End Module
