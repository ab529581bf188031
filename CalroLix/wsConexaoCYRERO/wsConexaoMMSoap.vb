' Defines the client-side SOAP contract for a remote service; every operation is a request-reply
' call whose parameters and results cross the wire as XML. Nearly every operation takes the string
' sId as its first argument. Most operations return a DataTable, a DataSet, a scalar or a string
' array, and a few are Subs with no return value. WriteFile, EnviarArquivos and DownloadVersao
' instead take a single request object and return a response object. Option Strict Off permits
' late binding and implicit narrowing conversions in this file, while Option Explicit On still
' forces every variable to be declared.
Option Strict Off
Option Explicit On

Imports System
Imports System.Data
Imports System.Xml.Serialization

Namespace wsConexaoCYRERO

    ''' <summary>
    ''' ConfigurationName must match the contract attribute of a client endpoint in the application
    ''' configuration, because that is how a channel or client proxy finds its address and binding.
    ''' Renaming this string without updating the config leaves the contract with no endpoint.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.ServiceContractAttribute(ConfigurationName:="wsConexaoCYRERO.wsConexaoMMSoap")>  _
    Public Interface wsConexaoMMSoap

        ''' <summary>
        ''' Each operation sends its Action value as the SOAP action, so it must match the server's
        ''' action exactly. ReplyAction "*" means the reply's action is not checked.
        ''' XmlSerializerFormat makes WCF use XmlSerializer instead of DataContractSerializer, and
        ''' SupportFaults lets SOAP faults be read with that same serializer.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ConsultaVersao", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function ConsultaVersao(ByVal sId As String) As System.Data.DataTable

        ''' <summary>
        ''' The element names for the operation and its parameters come from the method and
        ''' parameter names. Renaming either changes the XML that is sent, even when the Action
        ''' string is left alone.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ConsultaVersaoBordero", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function ConsultaVersaoBordero(ByVal sId As String) As System.Data.DataTable

        ''' <summary>
        ''' Under XmlSerializer, the Boolean and Integer arguments go out as xsd typed values.
        ''' Passing Nothing is not possible for them, so every caller must supply a concrete value.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ListarJogosSemData", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function ListarJogosSemData(ByVal sId As String, ByVal iCodOficial As Integer, ByVal iCodFederacao As Integer, ByVal bTravaPorData As Boolean) As System.Data.DataTable

        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ListarJogos", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function ListarJogos(ByVal sId As String, ByVal iCodOficial As Integer, ByVal iCodFederacao As Integer) As System.Data.DataTable

        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ListarJogosBordero", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function ListarJogosBordero(ByVal sId As String, ByVal iCodOficial As Integer, ByVal iCodFederacao As Integer) As System.Data.DataTable

        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ListarJogosFiliado", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function ListarJogosFiliado(ByVal sId As String, ByVal iCodFiliado As Integer) As System.Data.DataTable

        ''' <summary>
        ''' The returned DataTable is rebuilt from the schema and rows in the response. An empty
        ''' result gives a table with no rows, or Nothing if the server sends no element, so callers
        ''' should check both before indexing rows.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ConsultaJogo", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function ConsultaJogo(ByVal sId As String, ByVal iCodJogo As Integer) As System.Data.DataTable

        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ConsultaCompeticao", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function ConsultaCompeticao(ByVal sId As String, ByVal sCodsCompeticao As String) As System.Data.DataTable

        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/RetornaDadosJogos", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function RetornaDadosJogos(ByVal sId As String, ByVal sCods As String) As System.Data.DataTable

        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/RetornaDadosJogosBordero", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function RetornaDadosJogosBordero(ByVal sId As String, ByVal sCods As String) As System.Data.DataTable

        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ConsultaDadosJogo", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function ConsultaDadosJogo(ByVal sId As String, ByVal iCodJogo As Integer) As System.Data.DataTable

        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ConsultaUsuario", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function ConsultaUsuario(ByVal sId As String, ByVal iCodUsuario As Integer) As System.Data.DataTable

        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ConsultaUsuarioGeral", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function ConsultaUsuarioGeral(ByVal sId As String, ByVal iCodFederacao As Integer) As System.Data.DataTable

        ''' <summary>
        ''' RetornaTamanho and RetornaTamanhoPath return a plain Integer. Under XmlSerializer, a
        ''' missing value in the reply would come back as 0, not Nothing.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/RetornaTamanho", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function RetornaTamanho(ByVal sId As String, ByVal iCodFederacao As Integer, ByVal iCodJogo As Integer) As Integer

        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/RetornaTamanhoPath", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function RetornaTamanhoPath(ByVal sId As String, ByVal sPath As String) As Integer

        ''' <summary>
        ''' ConsulteQuery sends the SQL text in sSql to the service as a string and returns whatever
        ''' table the service sends back. The string is sent as given, with nothing in this contract
        ''' that shapes or limits it.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ConsulteQuery", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function ConsulteQuery(ByVal sId As String, ByVal sSql As String) As System.Data.DataTable

        ''' <summary>
        ''' Subs here are not marked IsOneWay, so each one still waits for the server's reply. A
        ''' server fault surfaces as an exception at the caller even though nothing is returned.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/EnviaEmail", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Sub EnviaEmail(ByVal sId As String, ByVal iCodJogo As Integer)

        ''' <summary>
        ''' Both the Action string and the method name contain a non-ASCII character. The wire name
        ''' and SOAPAction therefore depend on the file keeping that character intact, because any
        ''' change in encoding or spelling breaks the match with the server.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/enviarEmailExportacaoBorderô", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Sub enviarEmailExportacaoBorderô(ByVal sId As String, ByVal iCodJogo As Integer)

        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/EnviaEmailRetificado", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Sub EnviaEmailRetificado(ByVal sId As String, ByVal iCodJogo As Integer)

        ''' <summary>
        ''' EnviaEmailBackup and EnviaEmailBackupBordero report their result as a Boolean. The
        ''' Bordero variant carries an extra iCodBordero argument between iCodJogo and sMsg, and
        ''' callers must keep that order.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/EnviaEmailBackup", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function EnviaEmailBackup(ByVal sId As String, ByVal iCodUsuario As Integer, ByVal iCodJogo As Integer, ByVal sMsg As String) As Boolean

        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/EnviaEmailBackupBordero", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function EnviaEmailBackupBordero(ByVal sId As String, ByVal iCodUsuario As Integer, ByVal iCodJogo As Integer, ByVal iCodBordero As Integer, ByVal sMsg As String) As Boolean

        ''' <summary>
        ''' The Param objects of types dbIntegracaoCalroLix and dbIntegracaoEBordero are serialized
        ''' with XmlSerializer. Only their public read/write fields and properties reach the server,
        ''' and those types need a public parameterless constructor.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/AtualizaBanco", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Sub AtualizaBanco(ByVal sId As String, ByVal Param As dbIntegracaoCalroLix, ByVal iCodJogo As Integer)

        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/AtualizaBancoBordero", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Sub AtualizaBancoBordero(ByVal sId As String, ByVal Param As dbIntegracaoEBordero, ByVal iCodJogo As Integer)

        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ChamaAcoesPosJogo", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Sub ChamaAcoesPosJogo(ByVal sId As String, ByVal iCodJogo As Integer)

        ''' <summary>
        ''' RegistraRetificacaoBordero is the only Bordero call that takes both user fields,
        ''' iCodUsuario and sNomAcesso, and it returns its outcome as a String rather than a
        ''' Boolean.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/RegistraRetificacaoBordero", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function RegistraRetificacaoBordero(ByVal sId As String, ByVal iCodJogo As Integer, ByVal iCodBordero As Integer, ByVal sMotivoRetificacao As String, ByVal iCodUsuario As Integer, ByVal sNomAcesso As String) As String

        ''' <summary>
        ''' ConfereFaltasSumula and ConfereFaltasBordero are the only operations without an sId
        ''' argument. They take the Param object first, followed by iCodJogo.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ConfereFaltasSumula", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function ConfereFaltasSumula(ByVal Param As dbIntegracaoCalroLix, ByVal iCodJogo As Integer) As Boolean

        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ConfereFaltasBordero", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function ConfereFaltasBordero(ByVal Param As dbIntegracaoEBordero, ByVal iCodJogo As Integer) As Boolean

        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ExisteBackup", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function ExisteBackup(ByVal sId As String, ByVal iCodJogo As Integer) As Boolean

        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ExisteBackupBordero", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function ExisteBackupBordero(ByVal sId As String, ByVal iCodBordero As Integer) As Boolean

        ''' <summary>
        ''' LogIN and LogINApp return a DataSet, which can carry several tables in one reply.
        ''' LogINBiometria takes no password argument and returns a single DataTable.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/LogIN", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function LogIN(ByVal sId As String, ByVal sUser As String, ByVal sSenha As String, ByVal iCodFederacao As Integer) As System.Data.DataSet

        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/LogINApp", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function LogINApp(ByVal sId As String, ByVal sUser As String, ByVal sSenha As String, ByVal iCodFederacao As Integer) As System.Data.DataSet

        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/LogINBiometria", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function LogINBiometria(ByVal sId As String, ByVal sUser As String, ByVal iCodFederacao As Integer) As System.Data.DataTable

        ''' <summary>
        ''' AlteraSenha returns its outcome as a String. The old and new values travel as plain
        ''' string elements inside the SOAP body, and any protection depends on the binding's
        ''' transport or message security.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/AlteraSenha", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function AlteraSenha(ByVal sId As String, ByVal sUser As String, ByVal sSenhaAntiga As String, ByVal sSenhaNova As String) As String

        ''' <summary>
        ''' UpdataBase sends SQL text like ConsulteQuery does, but it returns only a Boolean instead
        ''' of data.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/UpdataBase", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function UpdataBase(ByVal sId As String, ByVal sSql As String) As Boolean

        ''' <summary>
        ''' WriteFile uses the request/response object style, so arguments are set as members of
        ''' WriteFileRequest, and results are read from WriteFileResponse rather than as a direct
        ''' return value.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/WriteFile", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function WriteFile(ByVal request As WriteFileRequest) As WriteFileResponse

        ''' <summary>
        ''' DeletaArquivo identifies its target by federation and game numbers, while DeleteArquivo
        ''' further down takes a path string instead. The two names differ only slightly, so callers
        ''' must pick the one with the right signature.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/DeletaArquivo", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Sub DeletaArquivo(ByVal sId As String, ByVal iCodFederacao As Integer, ByVal iCodJogo As Integer)

        ''' <summary>
        ''' AtualizaJogo and AtualizaJogoBordero have identical signatures, and the value in vVersao
        ''' is sent as a string.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/AtualizaJogo", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Sub AtualizaJogo(ByVal sId As String, ByVal iCodJogo As Integer, ByVal iCodusuario As Integer, ByVal vVersao As String)

        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/AtualizaJogoBordero", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Sub AtualizaJogoBordero(ByVal sId As String, ByVal iCodJogo As Integer, ByVal iCodusuario As Integer, ByVal vVersao As String)

        ''' <summary>
        ''' GerarJogo returns nothing, while GerarJogoJson takes the same four arguments and returns
        ''' its result as a String.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/GerarJogo", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Sub GerarJogo(ByVal sId As String, ByVal iCodJogo As Integer, ByVal iCodFederacao As Integer, ByVal iCodModalidade As Integer)

        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/GerarJogoJson", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function GerarJogoJson(ByVal sId As String, ByVal iCodJogo As Integer, ByVal iCodFederacao As Integer, ByVal iCodModalidade As Integer) As String

        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/GerarJogoBordero", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Sub GerarJogoBordero(ByVal sId As String, ByVal iCodJogo As Integer, ByVal iCodFederacao As Integer, ByVal iCodModalidade As Integer)

        ''' <summary>
        ''' EnviarArquivos follows the same wrapped request/response pattern as WriteFile and
        ''' DownloadVersao, so its payload and result sit inside EnviarArquivosRequest and
        ''' EnviarArquivosResponse.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/EnviarArquivos", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function EnviarArquivos(ByVal request As EnviarArquivosRequest) As EnviarArquivosResponse

        ''' <summary>
        ''' AtualizaUsuario passes sDigital1 and sDigital2 as strings and returns a Boolean.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/AtualizaUsuario", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function AtualizaUsuario(ByVal sId As String, ByVal iCodUsuario As Integer, ByVal sDigital1 As String, ByVal sDigital2 As String) As Boolean

        ''' <summary>
        ''' DownloadVersao returns a DownloadVersaoResponse object, so the caller reads whatever it
        ''' carries from that object's members.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/DownloadVersao", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function DownloadVersao(ByVal request As DownloadVersaoRequest) As DownloadVersaoResponse

        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/LogUltimoAcesso", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Sub LogUltimoAcesso(ByVal sId As String, ByVal iCodUsuario As Integer)

        ''' <summary>
        ''' ListaArquivos, ListaSumulas and ListaPastaArquivos return String arrays that
        ''' XmlSerializer rebuilds from repeated elements. An empty list may arrive as a zero-length
        ''' array or as Nothing, so callers should handle both.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ListaArquivos", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function ListaArquivos(ByVal sId As String) As String()

        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/DeleteArquivo", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Sub DeleteArquivo(ByVal sId As String, ByVal sPath As String)

        ''' <summary>
        ''' In insereBID, iCodFederacao is declared as String, unlike the Integer parameters of the
        ''' same name elsewhere. The value goes on the wire as text, and any Integer passed in is
        ''' converted implicitly because Option Strict is Off.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/insereBID", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function insereBID(ByVal sId As String, ByVal iCodFederacao As String) As String

        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ListaSumulas", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function ListaSumulas(ByVal sId As String) As String()

        ''' <summary>
        ''' ListaPastaArquivos takes a path string in sPath, in the same way that DeleteArquivo and
        ''' RetornaTamanhoPath do, and it returns the names the server lists as a String array.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ListaPastaArquivos", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function ListaPastaArquivos(ByVal sId As String, ByVal sPath As String) As String()

    End Interface

End Namespace
