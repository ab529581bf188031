' Client proxy for a SOAP service described by the wsConexaoMMSoap contract, built on WCF's
' ClientBase. Each contract method relays its arguments through MyBase.Channel and hands back
' whatever the service returns: DataTables, DataSets, strings, arrays or flags. ClientBase opens
' that channel from the chosen endpoint on first use. WriteFile, EnviarArquivos and DownloadVersao
' use request and response message types. Each of those three therefore also gets a
' plain-parameter overload that fills the request, calls through the contract and unwraps the
' result. The instance keeps no state of its own besides the channel, and once that channel faults
' the client has to be aborted and replaced.
Namespace ConexaoSqlServer
    
    ''' <summary>
    ''' DebuggerStepThrough makes the debugger step over every member of this class, so stepping
    ''' from calling code goes straight past these relays; a breakpoint placed inside one is needed
    ''' to stop there.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class wsConexaoMMSoapClient
        Inherits System.ServiceModel.ClientBase(Of CalroLix.ConexaoSqlServer.wsConexaoMMSoap)
        Implements CalroLix.ConexaoSqlServer.wsConexaoMMSoap
        
        ''' <summary>
        ''' Uses the one endpoint declared for this contract in the application's configuration; if
        ''' the configuration has none, or more than one, construction fails and one of the
        ''' named-endpoint overloads must be used instead.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Picks the configured endpoint whose name matches endpointConfigurationName, taking
        ''' binding, address and behaviors from that entry.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String)
            MyBase.New(endpointConfigurationName)
        End Sub
        
        ''' <summary>
        ''' Same named endpoint, but remoteAddress replaces the configured address while the binding
        ''' still comes from configuration; the string is parsed into an endpoint address.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' As above, with the address already built as an EndpointAddress object.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Needs no configuration at all: the caller supplies both binding and address, so timeouts
        ''' and message size limits must be set on the binding before it is passed in.
        ''' </summary>
        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(binding, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Like nearly every operation here, takes sId first and forwards it unchanged; the
        ''' DataTable is whatever the service sends back, and this class never checks it for Nothing
        ''' or for zero rows.
        ''' </summary>
        Public Function ConsultaVersao(ByVal sId As String) As System.Data.DataTable Implements CalroLix.ConexaoSqlServer.wsConexaoMMSoap.ConsultaVersao
            Return MyBase.Channel.ConsultaVersao(sId)
        End Function
        
        Public Function ConsultaVersaoBordero(ByVal sId As String) As System.Data.DataTable Implements CalroLix.ConexaoSqlServer.wsConexaoMMSoap.ConsultaVersaoBordero
            Return MyBase.Channel.ConsultaVersaoBordero(sId)
        End Function
        
        ''' <summary>
        ''' bTravaPorData is passed through untouched; how it affects the rows returned is decided
        ''' by the service, not by this client.
        ''' </summary>
        Public Function ListarJogosSemData(ByVal sId As String, ByVal iCodOficial As Integer, ByVal iCodFederacao As Integer, ByVal bTravaPorData As Boolean) As System.Data.DataTable Implements CalroLix.ConexaoSqlServer.wsConexaoMMSoap.ListarJogosSemData
            Return MyBase.Channel.ListarJogosSemData(sId, iCodOficial, iCodFederacao, bTravaPorData)
        End Function
        
        Public Function ListarJogos(ByVal sId As String, ByVal iCodOficial As Integer, ByVal iCodFederacao As Integer) As System.Data.DataTable Implements CalroLix.ConexaoSqlServer.wsConexaoMMSoap.ListarJogos
            Return MyBase.Channel.ListarJogos(sId, iCodOficial, iCodFederacao)
        End Function
        
        Public Function ListarJogosBordero(ByVal sId As String, ByVal iCodOficial As Integer, ByVal iCodFederacao As Integer) As System.Data.DataTable Implements CalroLix.ConexaoSqlServer.wsConexaoMMSoap.ListarJogosBordero
            Return MyBase.Channel.ListarJogosBordero(sId, iCodOficial, iCodFederacao)
        End Function
        
        Public Function ListarJogosFiliado(ByVal sId As String, ByVal iCodFiliado As Integer) As System.Data.DataTable Implements CalroLix.ConexaoSqlServer.wsConexaoMMSoap.ListarJogosFiliado
            Return MyBase.Channel.ListarJogosFiliado(sId, iCodFiliado)
        End Function
        
        Public Function ConsultaJogo(ByVal sId As String, ByVal iCodJogo As Integer) As System.Data.DataTable Implements CalroLix.ConexaoSqlServer.wsConexaoMMSoap.ConsultaJogo
            Return MyBase.Channel.ConsultaJogo(sId, iCodJogo)
        End Function
        
        ''' <summary>
        ''' sCodsCompeticao travels as one string, so several codes must already be joined in the
        ''' form the service expects; the same holds for sCods in RetornaDadosJogos and
        ''' RetornaDadosJogosBordero.
        ''' </summary>
        Public Function ConsultaCompeticao(ByVal sId As String, ByVal sCodsCompeticao As String) As System.Data.DataTable Implements CalroLix.ConexaoSqlServer.wsConexaoMMSoap.ConsultaCompeticao
            Return MyBase.Channel.ConsultaCompeticao(sId, sCodsCompeticao)
        End Function
        
        Public Function RetornaDadosJogos(ByVal sId As String, ByVal sCods As String) As System.Data.DataTable Implements CalroLix.ConexaoSqlServer.wsConexaoMMSoap.RetornaDadosJogos
            Return MyBase.Channel.RetornaDadosJogos(sId, sCods)
        End Function
        
        Public Function RetornaDadosJogosBordero(ByVal sId As String, ByVal sCods As String) As System.Data.DataTable Implements CalroLix.ConexaoSqlServer.wsConexaoMMSoap.RetornaDadosJogosBordero
            Return MyBase.Channel.RetornaDadosJogosBordero(sId, sCods)
        End Function
        
        Public Function ConsultaDadosJogo(ByVal sId As String, ByVal iCodJogo As Integer) As System.Data.DataTable Implements CalroLix.ConexaoSqlServer.wsConexaoMMSoap.ConsultaDadosJogo
            Return MyBase.Channel.ConsultaDadosJogo(sId, iCodJogo)
        End Function
        
        Public Function ConsultaUsuario(ByVal sId As String, ByVal iCodUsuario As Integer) As System.Data.DataTable Implements CalroLix.ConexaoSqlServer.wsConexaoMMSoap.ConsultaUsuario
            Return MyBase.Channel.ConsultaUsuario(sId, iCodUsuario)
        End Function
        
        Public Function ConsultaUsuarioGeral(ByVal sId As String, ByVal iCodFederacao As Integer) As System.Data.DataTable Implements CalroLix.ConexaoSqlServer.wsConexaoMMSoap.ConsultaUsuarioGeral
            Return MyBase.Channel.ConsultaUsuarioGeral(sId, iCodFederacao)
        End Function
        
        ''' <summary>
        ''' Returns the service's Integer directly; channel errors such as timeouts or SOAP faults
        ''' propagate to the caller as exceptions rather than producing a default value.
        ''' </summary>
        Public Function RetornaTamanho(ByVal sId As String, ByVal iCodFederacao As Integer, ByVal iCodJogo As Integer) As Integer Implements CalroLix.ConexaoSqlServer.wsConexaoMMSoap.RetornaTamanho
            Return MyBase.Channel.RetornaTamanho(sId, iCodFederacao, iCodJogo)
        End Function
        
        Public Function RetornaTamanhoPath(ByVal sId As String, ByVal sPath As String) As Integer Implements CalroLix.ConexaoSqlServer.wsConexaoMMSoap.RetornaTamanhoPath
            Return MyBase.Channel.RetornaTamanhoPath(sId, sPath)
        End Function
        
        ''' <summary>
        ''' sSql reaches the service as raw text, with no escaping or parameters added by this
        ''' class; the resulting rows come back as a DataTable.
        ''' </summary>
        Public Function ConsulteQuery(ByVal sId As String, ByVal sSql As String) As System.Data.DataTable Implements CalroLix.ConexaoSqlServer.wsConexaoMMSoap.ConsulteQuery
            Return MyBase.Channel.ConsulteQuery(sId, sSql)
        End Function
        
        ''' <summary>
        ''' EnviaEmail, enviarEmailExportacaoBorderô and EnviaEmailRetificado all send the same sId
        ''' and game code and return nothing; the name containing ô must stay exactly as written
        ''' because the Implements clause binds to the contract member of that name.
        ''' </summary>
        Public Sub EnviaEmail(ByVal sId As String, ByVal iCodJogo As Integer) Implements CalroLix.ConexaoSqlServer.wsConexaoMMSoap.EnviaEmail
            MyBase.Channel.EnviaEmail(sId, iCodJogo)
        End Sub
        
        Public Sub enviarEmailExportacaoBorderô(ByVal sId As String, ByVal iCodJogo As Integer) Implements CalroLix.ConexaoSqlServer.wsConexaoMMSoap.enviarEmailExportacaoBorderô
            MyBase.Channel.enviarEmailExportacaoBorderô(sId, iCodJogo)
        End Sub
        
        Public Sub EnviaEmailRetificado(ByVal sId As String, ByVal iCodJogo As Integer) Implements CalroLix.ConexaoSqlServer.wsConexaoMMSoap.EnviaEmailRetificado
            MyBase.Channel.EnviaEmailRetificado(sId, iCodJogo)
        End Sub
        
        ''' <summary>
        ''' Returns the service's Boolean; EnviaEmailBackupBordero below sends iCodBordero in
        ''' addition to the same four values.
        ''' </summary>
        Public Function EnviaEmailBackup(ByVal sId As String, ByVal iCodUsuario As Integer, ByVal iCodJogo As Integer, ByVal sMsg As String) As Boolean Implements CalroLix.ConexaoSqlServer.wsConexaoMMSoap.EnviaEmailBackup
            Return MyBase.Channel.EnviaEmailBackup(sId, iCodUsuario, iCodJogo, sMsg)
        End Function
        
        Public Function EnviaEmailBackupBordero(ByVal sId As String, ByVal iCodUsuario As Integer, ByVal iCodJogo As Integer, ByVal iCodBordero As Integer, ByVal sMsg As String) As Boolean Implements CalroLix.ConexaoSqlServer.wsConexaoMMSoap.EnviaEmailBackupBordero
            Return MyBase.Channel.EnviaEmailBackupBordero(sId, iCodUsuario, iCodJogo, iCodBordero, sMsg)
        End Function
        
        ''' <summary>
        ''' AtualizaBanco and AtualizaBancoBordero are parallel operations differing only in the
        ''' Param type, dbIntegracaoCalroLix versus dbIntegracaoEBordero, so a change to one
        ''' contract signature usually needs the matching change to the other.
        ''' </summary>
        Public Sub AtualizaBanco(ByVal sId As String, ByVal Param As dbIntegracaoCalroLix, ByVal iCodJogo As Integer) Implements CalroLix.ConexaoSqlServer.wsConexaoMMSoap.AtualizaBanco
            MyBase.Channel.AtualizaBanco(sId, Param, iCodJogo)
        End Sub
        
        Public Sub AtualizaBancoBordero(ByVal sId As String, ByVal Param As dbIntegracaoEBordero, ByVal iCodJogo As Integer) Implements CalroLix.ConexaoSqlServer.wsConexaoMMSoap.AtualizaBancoBordero
            MyBase.Channel.AtualizaBancoBordero(sId, Param, iCodJogo)
        End Sub
        
        Public Sub ChamaAcoesPosJogo(ByVal sId As String, ByVal iCodJogo As Integer) Implements CalroLix.ConexaoSqlServer.wsConexaoMMSoap.ChamaAcoesPosJogo
            MyBase.Channel.ChamaAcoesPosJogo(sId, iCodJogo)
        End Sub
        
        ''' <summary>
        ''' The returned String is not interpreted here; callers must know what the service puts in
        ''' it.
        ''' </summary>
        Public Function RegistraRetificacaoBordero(ByVal sId As String, ByVal iCodJogo As Integer, ByVal iCodBordero As Integer, ByVal sMotivoRetificacao As String, ByVal iCodUsuario As Integer, ByVal sNomAcesso As String) As String Implements CalroLix.ConexaoSqlServer.wsConexaoMMSoap.RegistraRetificacaoBordero
            Return MyBase.Channel.RegistraRetificacaoBordero(sId, iCodJogo, iCodBordero, sMotivoRetificacao, iCodUsuario, sNomAcesso)
        End Function
        
        ''' <summary>
        ''' One of only two operations, with ConfereFaltasBordero, that send no sId; both take a
        ''' Param object and the game code and return a Boolean.
        ''' </summary>
        Public Function ConfereFaltasSumula(ByVal Param As dbIntegracaoCalroLix, ByVal iCodJogo As Integer) As Boolean Implements CalroLix.ConexaoSqlServer.wsConexaoMMSoap.ConfereFaltasSumula
            Return MyBase.Channel.ConfereFaltasSumula(Param, iCodJogo)
        End Function
        
        Public Function ConfereFaltasBordero(ByVal Param As dbIntegracaoEBordero, ByVal iCodJogo As Integer) As Boolean Implements CalroLix.ConexaoSqlServer.wsConexaoMMSoap.ConfereFaltasBordero
            Return MyBase.Channel.ConfereFaltasBordero(Param, iCodJogo)
        End Function
        
        Public Function ExisteBackup(ByVal sId As String, ByVal iCodJogo As Integer) As Boolean Implements CalroLix.ConexaoSqlServer.wsConexaoMMSoap.ExisteBackup
            Return MyBase.Channel.ExisteBackup(sId, iCodJogo)
        End Function
        
        Public Function ExisteBackupBordero(ByVal sId As String, ByVal iCodBordero As Integer) As Boolean Implements CalroLix.ConexaoSqlServer.wsConexaoMMSoap.ExisteBackupBordero
            Return MyBase.Channel.ExisteBackupBordero(sId, iCodBordero)
        End Function
        
        ''' <summary>
        ''' User name and password go out as plain string arguments; LogIN and LogINApp return a
        ''' DataSet that can hold several tables, whereas LogINBiometria returns a single DataTable
        ''' and takes no password.
        ''' </summary>
        Public Function LogIN(ByVal sId As String, ByVal sUser As String, ByVal sSenha As String, ByVal iCodFederacao As Integer) As System.Data.DataSet Implements CalroLix.ConexaoSqlServer.wsConexaoMMSoap.LogIN
            Return MyBase.Channel.LogIN(sId, sUser, sSenha, iCodFederacao)
        End Function
        
        Public Function LogINApp(ByVal sId As String, ByVal sUser As String, ByVal sSenha As String, ByVal iCodFederacao As Integer) As System.Data.DataSet Implements CalroLix.ConexaoSqlServer.wsConexaoMMSoap.LogINApp
            Return MyBase.Channel.LogINApp(sId, sUser, sSenha, iCodFederacao)
        End Function
        
        Public Function LogINBiometria(ByVal sId As String, ByVal sUser As String, ByVal iCodFederacao As Integer) As System.Data.DataTable Implements CalroLix.ConexaoSqlServer.wsConexaoMMSoap.LogINBiometria
            Return MyBase.Channel.LogINBiometria(sId, sUser, iCodFederacao)
        End Function
        
        ''' <summary>
        ''' Returns a String rather than a Boolean, so success or failure has to be read from the
        ''' text the service sends back.
        ''' </summary>
        Public Function AlteraSenha(ByVal sId As String, ByVal sUser As String, ByVal sSenhaAntiga As String, ByVal sSenhaNova As String) As String Implements CalroLix.ConexaoSqlServer.wsConexaoMMSoap.AlteraSenha
            Return MyBase.Channel.AlteraSenha(sId, sUser, sSenhaAntiga, sSenhaNova)
        End Function
        
        ''' <summary>
        ''' Sends sSql as raw text like ConsulteQuery, but returns the service's Boolean instead of
        ''' rows.
        ''' </summary>
        Public Function UpdataBase(ByVal sId As String, ByVal sSql As String) As Boolean Implements CalroLix.ConexaoSqlServer.wsConexaoMMSoap.UpdataBase
            Return MyBase.Channel.UpdataBase(sId, sSql)
        End Function
        
        ''' <summary>
        ''' Message-contract form of WriteFile, hidden from IntelliSense by EditorBrowsable
        ''' Advanced; the overload below is the one meant for callers.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function WriteFile(ByVal request As CalroLix.ConexaoSqlServer.WriteFileRequest) As CalroLix.ConexaoSqlServer.WriteFileResponse Implements CalroLix.ConexaoSqlServer.wsConexaoMMSoap.WriteFile
            Return MyBase.Channel.WriteFile(request)
        End Function
        
        ''' <summary>
        ''' Packs sId, FilePath, Data and Append into a WriteFileRequest and sends it; the
        ''' WriteFileResponse is received but nothing from it is passed back to the caller.
        ''' </summary>
        Public Sub WriteFile(ByVal sId As String, ByVal FilePath As String, ByVal Data() As Byte, ByVal Append As Boolean)
            Dim inValue As CalroLix.ConexaoSqlServer.WriteFileRequest = New CalroLix.ConexaoSqlServer.WriteFileRequest()
            inValue.sId = sId
            inValue.FilePath = FilePath
            inValue.Data = Data
            inValue.Append = Append
            ' Casting Me to the contract interface routes the call to the Implements method above
            ' rather than back into this overload of the same name.
            Dim retVal As CalroLix.ConexaoSqlServer.WriteFileResponse = CType(Me,CalroLix.ConexaoSqlServer.wsConexaoMMSoap).WriteFile(inValue)
        End Sub
        
        ''' <summary>
        ''' Identifies the target by federation and game codes; DeleteArquivo further down removes
        ''' by sPath instead, so the two are not interchangeable.
        ''' </summary>
        Public Sub DeletaArquivo(ByVal sId As String, ByVal iCodFederacao As Integer, ByVal iCodJogo As Integer) Implements CalroLix.ConexaoSqlServer.wsConexaoMMSoap.DeletaArquivo
            MyBase.Channel.DeletaArquivo(sId, iCodFederacao, iCodJogo)
        End Sub
        
        Public Sub AtualizaJogo(ByVal sId As String, ByVal iCodJogo As Integer, ByVal iCodusuario As Integer, ByVal vVersao As String) Implements CalroLix.ConexaoSqlServer.wsConexaoMMSoap.AtualizaJogo
            MyBase.Channel.AtualizaJogo(sId, iCodJogo, iCodusuario, vVersao)
        End Sub
        
        Public Sub AtualizaJogoBordero(ByVal sId As String, ByVal iCodJogo As Integer, ByVal iCodusuario As Integer, ByVal vVersao As String) Implements CalroLix.ConexaoSqlServer.wsConexaoMMSoap.AtualizaJogoBordero
            MyBase.Channel.AtualizaJogoBordero(sId, iCodJogo, iCodusuario, vVersao)
        End Sub
        
        Public Sub GerarJogo(ByVal sId As String, ByVal iCodJogo As Integer, ByVal iCodFederacao As Integer, ByVal iCodModalidade As Integer) Implements CalroLix.ConexaoSqlServer.wsConexaoMMSoap.GerarJogo
            MyBase.Channel.GerarJogo(sId, iCodJogo, iCodFederacao, iCodModalidade)
        End Sub
        
        ''' <summary>
        ''' Sends the same four values as GerarJogo but returns the service's String instead of
        ''' nothing.
        ''' </summary>
        Public Function GerarJogoJson(ByVal sId As String, ByVal iCodJogo As Integer, ByVal iCodFederacao As Integer, ByVal iCodModalidade As Integer) As String Implements CalroLix.ConexaoSqlServer.wsConexaoMMSoap.GerarJogoJson
            Return MyBase.Channel.GerarJogoJson(sId, iCodJogo, iCodFederacao, iCodModalidade)
        End Function
        
        Public Sub GerarJogoBordero(ByVal sId As String, ByVal iCodJogo As Integer, ByVal iCodFederacao As Integer, ByVal iCodModalidade As Integer) Implements CalroLix.ConexaoSqlServer.wsConexaoMMSoap.GerarJogoBordero
            MyBase.Channel.GerarJogoBordero(sId, iCodJogo, iCodFederacao, iCodModalidade)
        End Sub
        
        ''' <summary>
        ''' Message-contract form of EnviarArquivos; callers normally use the plain-parameter
        ''' overload below.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EnviarArquivos(ByVal request As CalroLix.ConexaoSqlServer.EnviarArquivosRequest) As CalroLix.ConexaoSqlServer.EnviarArquivosResponse Implements CalroLix.ConexaoSqlServer.wsConexaoMMSoap.EnviarArquivos
            Return MyBase.Channel.EnviarArquivos(request)
        End Function
        
        ''' <summary>
        ''' Builds an EnviarArquivosRequest from the four values and returns only
        ''' EnviarArquivosResult; iOffset is forwarded unchanged, and which bytes come back for a
        ''' given offset is decided by the service.
        ''' </summary>
        Public Function EnviarArquivos(ByVal sId As String, ByVal iCodJogo As Integer, ByVal iCodFederacao As Integer, ByVal iOffset As Integer) As Byte()
            Dim inValue As CalroLix.ConexaoSqlServer.EnviarArquivosRequest = New CalroLix.ConexaoSqlServer.EnviarArquivosRequest()
            inValue.sId = sId
            inValue.iCodJogo = iCodJogo
            inValue.iCodFederacao = iCodFederacao
            inValue.iOffset = iOffset
            Dim retVal As CalroLix.ConexaoSqlServer.EnviarArquivosResponse = CType(Me,CalroLix.ConexaoSqlServer.wsConexaoMMSoap).EnviarArquivos(inValue)
            Return retVal.EnviarArquivosResult
        End Function
        
        ''' <summary>
        ''' The two fingerprint strings are forwarded as given, and the Boolean reply comes straight
        ''' from the service.
        ''' </summary>
        Public Function AtualizaUsuario(ByVal sId As String, ByVal iCodUsuario As Integer, ByVal sDigital1 As String, ByVal sDigital2 As String) As Boolean Implements CalroLix.ConexaoSqlServer.wsConexaoMMSoap.AtualizaUsuario
            Return MyBase.Channel.AtualizaUsuario(sId, iCodUsuario, sDigital1, sDigital2)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function DownloadVersao(ByVal request As CalroLix.ConexaoSqlServer.DownloadVersaoRequest) As CalroLix.ConexaoSqlServer.DownloadVersaoResponse Implements CalroLix.ConexaoSqlServer.wsConexaoMMSoap.DownloadVersao
            Return MyBase.Channel.DownloadVersao(request)
        End Function
        
        ''' <summary>
        ''' Same pattern as EnviarArquivos: sId, sFile and iOffset are packed into a
        ''' DownloadVersaoRequest, and only DownloadVersaoResult is handed back.
        ''' </summary>
        Public Function DownloadVersao(ByVal sId As String, ByVal sFile As String, ByVal iOffset As Integer) As Byte()
            Dim inValue As CalroLix.ConexaoSqlServer.DownloadVersaoRequest = New CalroLix.ConexaoSqlServer.DownloadVersaoRequest()
            inValue.sId = sId
            inValue.sFile = sFile
            inValue.iOffset = iOffset
            Dim retVal As CalroLix.ConexaoSqlServer.DownloadVersaoResponse = CType(Me,CalroLix.ConexaoSqlServer.wsConexaoMMSoap).DownloadVersao(inValue)
            Return retVal.DownloadVersaoResult
        End Function
        
        Public Sub LogUltimoAcesso(ByVal sId As String, ByVal iCodUsuario As Integer) Implements CalroLix.ConexaoSqlServer.wsConexaoMMSoap.LogUltimoAcesso
            MyBase.Channel.LogUltimoAcesso(sId, iCodUsuario)
        End Sub
        
        ''' <summary>
        ''' Returns the service's string array directly; ListaSumulas and ListaPastaArquivos below
        ''' have the same shape, the last one scoped by sPath.
        ''' </summary>
        Public Function ListaArquivos(ByVal sId As String) As String() Implements CalroLix.ConexaoSqlServer.wsConexaoMMSoap.ListaArquivos
            Return MyBase.Channel.ListaArquivos(sId)
        End Function
        
        Public Sub DeleteArquivo(ByVal sId As String, ByVal sPath As String) Implements CalroLix.ConexaoSqlServer.wsConexaoMMSoap.DeleteArquivo
            MyBase.Channel.DeleteArquivo(sId, sPath)
        End Sub
        
        ''' <summary>
        ''' iCodFederacao is typed String here, unlike the Integer used by every other operation, so
        ''' an integer code must be turned into text before this call.
        ''' </summary>
        Public Function insereBID(ByVal sId As String, ByVal iCodFederacao As String) As String Implements CalroLix.ConexaoSqlServer.wsConexaoMMSoap.insereBID
            Return MyBase.Channel.insereBID(sId, iCodFederacao)
        End Function
        
        Public Function ListaSumulas(ByVal sId As String) As String() Implements CalroLix.ConexaoSqlServer.wsConexaoMMSoap.ListaSumulas
            Return MyBase.Channel.ListaSumulas(sId)
        End Function
        
        Public Function ListaPastaArquivos(ByVal sId As String, ByVal sPath As String) As String() Implements CalroLix.ConexaoSqlServer.wsConexaoMMSoap.ListaPastaArquivos
            Return MyBase.Channel.ListaPastaArquivos(sId, sPath)
        End Function
    End Class
End Namespace
