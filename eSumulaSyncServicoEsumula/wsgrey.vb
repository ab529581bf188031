' Exposes each remote SOAP operation of the service as a blocking method, a pair of Async
' overloads and a Completed event, all built on SoapHttpClientProtocol. A blocking call hands an
' argument array to the base Invoke, which serializes it against the calling method's attributes
' and parameter list, sends it, and returns the response values in an Object array that the
' wrapper casts to the declared return type. An async call goes through InvokeAsync with a
' per-operation callback delegate, built on first use and kept in a private field; that callback
' later raises the matching public event with the outcome. The endpoint comes from application
' settings at construction. The shadowed Url and UseDefaultCredentials properties share one flag,
' so default credentials switched on automatically for a localhost endpoint are switched off when
' the URL moves to another host, unless the caller chose them.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization


''' <summary>
''' The binding attribute names the SOAP binding and the namespace that every operation below also
''' uses for its action, request and response elements. DesignerCategory "code" keeps the class out
''' of the visual designer, and DebuggerStepThrough makes the debugger step over these members.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Web.Services.WebServiceBindingAttribute(Name:="wsgreySoap", [Namespace]:="http://tempuri.org/")>  _
Public Class wsgrey
    Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
    
    ''' <summary>
    ''' One callback field per remote operation, 19 in all. Each stays Nothing until the first async
    ''' call for its operation, which points it at the matching private On...OperationCompleted
    ''' method. Later calls reuse that same delegate.
    ''' </summary>
    Private BackupBancoOperationCompleted As System.Threading.SendOrPostCallback
    
    Private insereBIDOperationCompleted As System.Threading.SendOrPostCallback
    
    Private retornaVersaoOperationCompleted As System.Threading.SendOrPostCallback
    
    Private DownloadFileOperationCompleted As System.Threading.SendOrPostCallback
    
    Private SetDefaultPrinterOperationCompleted As System.Threading.SendOrPostCallback
    
    Private gerarLanceOperationCompleted As System.Threading.SendOrPostCallback
    
    Private fileSizeOperationCompleted As System.Threading.SendOrPostCallback
    
    Private RetornaTamanhoArquivoOperationCompleted As System.Threading.SendOrPostCallback
    
    Private ReadLogOperationCompleted As System.Threading.SendOrPostCallback
    
    Private listFilesOperationCompleted As System.Threading.SendOrPostCallback
    
    Private AtualizaBancoOperationCompleted As System.Threading.SendOrPostCallback
    
    Private WriteFileOperationCompleted As System.Threading.SendOrPostCallback
    
    Private VerificaPontuacaoOperationCompleted As System.Threading.SendOrPostCallback
    
    Private enviarEmailTesteOperationCompleted As System.Threading.SendOrPostCallback
    
    Private gerarBancoOperationCompleted As System.Threading.SendOrPostCallback
    
    Private DownloadBackupOperationCompleted As System.Threading.SendOrPostCallback
    
    Private EnviarArquivosOperationCompleted As System.Threading.SendOrPostCallback
    
    Private RetornaTamanhoOperationCompleted As System.Threading.SendOrPostCallback
    
    Private DeletaArquivoOperationCompleted As System.Threading.SendOrPostCallback
    
    ''' <summary>
    ''' False only while UseDefaultCredentials holds the value the constructor picked on its own for
    ''' a local endpoint. Any assignment through the shadowed UseDefaultCredentials property, or a
    ''' non-local endpoint at construction, makes it True. From then on the Url setter never touches
    ''' credentials.
    ''' </summary>
    Private useDefaultCredentialsSetExplicitly As Boolean
    
    '''<remarks/>
    Public Sub New()
        MyBase.New
        ' The endpoint is read from the application settings and goes through the shadowed Url
        ' setter. Changing that setting to another host redirects every operation below without
        ' touching this class.
        Me.Url = My.MySettings.Default.ESumulaSync_ServicoEsumula_wsgrey
        ' A localhost endpoint on port 1024 or above gets the current user's default credentials
        ' automatically; any other endpoint keeps the base class default.
        If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
            Me.UseDefaultCredentials = true
            ' Must follow the assignment above, because the shadowed UseDefaultCredentials setter
            ' has just marked the choice as explicit. Clearing the flag records it as automatic,
            ' so the Url setter may undo it later.
            Me.useDefaultCredentialsSetExplicitly = false
        Else
            ' For a remote endpoint the flag is set at once, so later Url changes never alter
            ' credentials; only a direct assignment by the caller decides them.
            Me.useDefaultCredentialsSetExplicitly = true
        End If
    End Sub
    
    ''' <summary>
    ''' Shadows rather than Overrides: this logic runs only when the property is reached through a
    ''' wsgrey-typed reference. Through a variable typed as the base protocol class, the base Url is
    ''' set directly and no credential reset happens.
    ''' </summary>
    Public Shadows Property Url() As String
        Get
            Return MyBase.Url
        End Get
        Set
            ' Credentials are reset only when all three hold: the current URL is local, the flag
            ' is False, and the new URL is not local. Example: moving from localhost on port 8080
            ' to a named server turns UseDefaultCredentials off. Moving from localhost:8080 to
            ' localhost:9000 leaves it on, because the new URL is still local.
            If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                        AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                        AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                ' Writes the base property, not the shadowed one, so the flag stays False. A later
                ' move back to a local URL therefore does not switch default credentials on again;
                ' only the constructor ever does that automatically.
                MyBase.UseDefaultCredentials = false
            End If
            ' The new URL is stored only after the check, because the check needs the old value
            ' still held in MyBase.Url.
            MyBase.Url = value
        End Set
    End Property
    
    ''' <summary>
    ''' Any assignment here, even of the value already in place, counts as the caller's decision and
    ''' stops the Url setter from changing credentials afterwards.
    ''' </summary>
    Public Shadows Property UseDefaultCredentials() As Boolean
        Get
            Return MyBase.UseDefaultCredentials
        End Get
        Set
            MyBase.UseDefaultCredentials = value
            Me.useDefaultCredentialsSetExplicitly = true
        End Set
    End Property
    
    '''<remarks/>
    Public Event BackupBancoCompleted As BackupBancoCompletedEventHandler
    
    '''<remarks/>
    Public Event insereBIDCompleted As insereBIDCompletedEventHandler
    
    '''<remarks/>
    Public Event retornaVersaoCompleted As retornaVersaoCompletedEventHandler
    
    '''<remarks/>
    Public Event DownloadFileCompleted As DownloadFileCompletedEventHandler
    
    '''<remarks/>
    Public Event SetDefaultPrinterCompleted As SetDefaultPrinterCompletedEventHandler
    
    '''<remarks/>
    Public Event gerarLanceCompleted As gerarLanceCompletedEventHandler
    
    '''<remarks/>
    Public Event fileSizeCompleted As fileSizeCompletedEventHandler
    
    '''<remarks/>
    Public Event RetornaTamanhoArquivoCompleted As RetornaTamanhoArquivoCompletedEventHandler
    
    '''<remarks/>
    Public Event ReadLogCompleted As ReadLogCompletedEventHandler
    
    '''<remarks/>
    Public Event listFilesCompleted As listFilesCompletedEventHandler
    
    '''<remarks/>
    Public Event AtualizaBancoCompleted As AtualizaBancoCompletedEventHandler
    
    '''<remarks/>
    Public Event WriteFileCompleted As WriteFileCompletedEventHandler
    
    '''<remarks/>
    Public Event VerificaPontuacaoCompleted As VerificaPontuacaoCompletedEventHandler
    
    '''<remarks/>
    Public Event enviarEmailTesteCompleted As enviarEmailTesteCompletedEventHandler
    
    '''<remarks/>
    Public Event gerarBancoCompleted As gerarBancoCompletedEventHandler
    
    '''<remarks/>
    Public Event DownloadBackupCompleted As DownloadBackupCompletedEventHandler
    
    '''<remarks/>
    Public Event EnviarArquivosCompleted As EnviarArquivosCompletedEventHandler
    
    '''<remarks/>
    Public Event RetornaTamanhoCompleted As RetornaTamanhoCompletedEventHandler
    
    '''<remarks/>
    Public Event DeletaArquivoCompleted As DeletaArquivoCompletedEventHandler
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/BackupBanco", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Sub BackupBanco(ByVal sId As String)
        ' Invoke blocks until the response arrives. It finds the operation's SOAP attributes by
        ' this name string, so the string must stay equal to the method's own name. A SOAP fault
        ' from the server surfaces as a SoapException and a transport failure as a WebException.
        ' BackupBanco returns no values, so the result array is ignored.
        Me.Invoke("BackupBanco", New Object() {sId})
    End Sub
    
    '''<remarks/>
    Public Overloads Sub BackupBancoAsync(ByVal sId As String)
        ' Passes Nothing as userState. The base class keys pending async calls by their state
        ' object, so concurrent calls on one instance need distinct state objects, and calls
        ' through this overload all share the same Nothing state.
        Me.BackupBancoAsync(sId, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub BackupBancoAsync(ByVal sId As String, ByVal userState As Object)
        ' The callback delegate is created on the first async BackupBanco call and kept, so
        ' repeated calls do not allocate a new delegate each time.
        If (Me.BackupBancoOperationCompleted Is Nothing) Then
            Me.BackupBancoOperationCompleted = AddressOf Me.OnBackupBancoOperationCompleted
        End If
        ' InvokeAsync returns at once. When the exchange ends, the base class posts the callback
        ' through the synchronization context captured at this call, so a call started on a UI
        ' thread has its Completed event raised on that same thread.
        Me.InvokeAsync("BackupBanco", New Object() {sId}, Me.BackupBancoOperationCompleted, userState)
    End Sub
    
    Private Sub OnBackupBancoOperationCompleted(ByVal arg As Object)
        ' BackupBancoCompletedEvent is the hidden backing field of the event; it is Nothing when
        ' no handler is attached. In that case the outcome, including any Error, is not reported
        ' anywhere.
        If (Not (Me.BackupBancoCompletedEvent) Is Nothing) Then
            ' The base class always hands its callback an InvokeCompletedEventArgs, so this cast
            ' matches what InvokeAsync delivers.
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' BackupBanco has no return value, so plain AsyncCompletedEventArgs carries only
            ' Error, Cancelled and the caller's userState. A handler can tell success only by
            ' Error being Nothing and Cancelled being False.
            RaiseEvent BackupBancoCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/insereBID", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function insereBID(ByVal sId As String, ByVal iCodFederacao As String) As String
        ' The argument array order must match the parameter order declared here, because the base
        ' class serializes each element against the parameter at the same position. The single
        ' return value comes back as element 0. iCodFederacao is declared and sent as a String.
        Dim results() As Object = Me.Invoke("insereBID", New Object() {sId, iCodFederacao})
        ' If element 0 is Nothing, CType to String yields Nothing, so callers can receive Nothing
        ' rather than an empty string.
        Return CType(results(0),String)
    End Function
    
    '''<remarks/>
    Public Overloads Sub insereBIDAsync(ByVal sId As String, ByVal iCodFederacao As String)
        ' Delegates to the userState overload with Nothing, so every call made through this
        ' overload shares the same state.
        Me.insereBIDAsync(sId, iCodFederacao, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub insereBIDAsync(ByVal sId As String, ByVal iCodFederacao As String, ByVal userState As Object)
        If (Me.insereBIDOperationCompleted Is Nothing) Then
            Me.insereBIDOperationCompleted = AddressOf Me.OninsereBIDOperationCompleted
        End If
        ' Both strings are placed in the argument array now. Reassigning the caller's variables
        ' after this call does not change what is sent.
        Me.InvokeAsync("insereBID", New Object() {sId, iCodFederacao}, Me.insereBIDOperationCompleted, userState)
    End Sub
    
    Private Sub OninsereBIDOperationCompleted(ByVal arg As Object)
        If (Not (Me.insereBIDCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Unlike the operations with no return value, the whole Results array is passed to
            ' insereBIDCompletedEventArgs along with Error, Cancelled and userState, so the
            ' returned string travels with the event.
            RaiseEvent insereBIDCompleted(Me, New insereBIDCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/retornaVersao", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function retornaVersao() As String
        ' New Object(-1) {} declares an array whose upper bound is -1, that is, zero elements.
        ' retornaVersao takes no parameters, so the request wraps no arguments, and the reply
        ' still returns its string as element 0.
        Dim results() As Object = Me.Invoke("retornaVersao", New Object(-1) {})
        Return CType(results(0),String)
    End Function
    
    '''<remarks/>
    Public Overloads Sub retornaVersaoAsync()
        Me.retornaVersaoAsync(Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub retornaVersaoAsync(ByVal userState As Object)
        If (Me.retornaVersaoOperationCompleted Is Nothing) Then
            Me.retornaVersaoOperationCompleted = AddressOf Me.OnretornaVersaoOperationCompleted
        End If
        ' The same empty argument array is built again for the async form; passing any elements
        ' would not match the parameterless operation.
        Me.InvokeAsync("retornaVersao", New Object(-1) {}, Me.retornaVersaoOperationCompleted, userState)
    End Sub
    
    Private Sub OnretornaVersaoOperationCompleted(ByVal arg As Object)
        If (Not (Me.retornaVersaoCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Results is forwarded so the version string reaches the handler; when Error is set,
            ' that element does not hold a meaningful answer.
            RaiseEvent retornaVersaoCompleted(Me, New retornaVersaoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/DownloadFile", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function DownloadFile(ByVal sId As String, ByVal Position As Long, ByVal Count As Long, ByRef Exception As String, ByVal bBanco As Boolean, ByVal sCodJogo As String) As <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> Byte()
        ' Exception is ByRef, so its current value is sent as well as received. The response array
        ' holds the return value first and then the ByRef values in declared order: element 0 is
        ' the byte array and element 1 is the string.
        Dim results() As Object = Me.Invoke("DownloadFile", New Object() {sId, Position, Count, Exception, bBanco, sCodJogo})
        ' The caller's Exception variable is overwritten from element 1 before the method returns.
        ' The assignment happens whatever the byte array holds, even when it is Nothing.
        Exception = CType(results(1),String)
        ' Position and Count are Long, so offsets beyond the Integer range can be requested. The
        ' wrapper does not compare the returned array's length with Count; a shorter block comes
        ' back as it is.
        Return CType(results(0),Byte())
    End Function
    
    '''<remarks/>
    Public Overloads Sub DownloadFileAsync(ByVal sId As String, ByVal Position As Long, ByVal Count As Long, ByVal Exception As String, ByVal bBanco As Boolean, ByVal sCodJogo As String)
        ' In the async form Exception is ByVal: its value is only sent. The server's returned
        ' string is reachable only through the Results passed to DownloadFileCompletedEventArgs,
        ' never through the caller's variable.
        Me.DownloadFileAsync(sId, Position, Count, Exception, bBanco, sCodJogo, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub DownloadFileAsync(ByVal sId As String, ByVal Position As Long, ByVal Count As Long, ByVal Exception As String, ByVal bBanco As Boolean, ByVal sCodJogo As String, ByVal userState As Object)
        If (Me.DownloadFileOperationCompleted Is Nothing) Then
            Me.DownloadFileOperationCompleted = AddressOf Me.OnDownloadFileOperationCompleted
        End If
        ' The argument array mirrors the blocking call's order exactly, including Exception in
        ' fourth place, so both forms produce the same request.
        Me.InvokeAsync("DownloadFile", New Object() {sId, Position, Count, Exception, bBanco, sCodJogo}, Me.DownloadFileOperationCompleted, userState)
    End Sub
    
    Private Sub OnDownloadFileOperationCompleted(ByVal arg As Object)
        If (Not (Me.DownloadFileCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Results carries both the byte block and the returned Exception string to the event
            ' arguments.
            RaiseEvent DownloadFileCompleted(Me, New DownloadFileCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SetDefaultPrinter", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function SetDefaultPrinter(ByVal sId As String, ByVal sName As String) As Object
        ' Two strings are sent in the order sId, sName; swapping them in the array would send each
        ' value as the other parameter.
        Dim results() As Object = Me.Invoke("SetDefaultPrinter", New Object() {sId, sName})
        ' Declared As Object, so element 0 is returned without any cast. Its run-time type is
        ' whatever the XML deserializer produced for the untyped reply, which can vary with the
        ' response content.
        Return results(0)
    End Function
    
    '''<remarks/>
    Public Overloads Sub SetDefaultPrinterAsync(ByVal sId As String, ByVal sName As String)
        Me.SetDefaultPrinterAsync(sId, sName, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub SetDefaultPrinterAsync(ByVal sId As String, ByVal sName As String, ByVal userState As Object)
        If (Me.SetDefaultPrinterOperationCompleted Is Nothing) Then
            Me.SetDefaultPrinterOperationCompleted = AddressOf Me.OnSetDefaultPrinterOperationCompleted
        End If
        Me.InvokeAsync("SetDefaultPrinter", New Object() {sId, sName}, Me.SetDefaultPrinterOperationCompleted, userState)
    End Sub
    
    Private Sub OnSetDefaultPrinterOperationCompleted(ByVal arg As Object)
        If (Not (Me.SetDefaultPrinterCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' The untyped result is forwarded inside Results, unchanged from what the deserializer
            ' built.
            RaiseEvent SetDefaultPrinterCompleted(Me, New SetDefaultPrinterCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/gerarLance", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function gerarLance(ByVal sFilePath As String) As Boolean
        ' Only the path string is sent; unlike most operations here, no sId accompanies it.
        Dim results() As Object = Me.Invoke("gerarLance", New Object() {sFilePath})
        ' CType unboxes element 0 to Boolean. A Nothing element becomes False, so an empty reply
        ' reads the same as a False answer.
        Return CType(results(0),Boolean)
    End Function
    
    '''<remarks/>
    Public Overloads Sub gerarLanceAsync(ByVal sFilePath As String)
        Me.gerarLanceAsync(sFilePath, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub gerarLanceAsync(ByVal sFilePath As String, ByVal userState As Object)
        If (Me.gerarLanceOperationCompleted Is Nothing) Then
            Me.gerarLanceOperationCompleted = AddressOf Me.OngerarLanceOperationCompleted
        End If
        ' A single-element argument array matches gerarLance's one parameter.
        Me.InvokeAsync("gerarLance", New Object() {sFilePath}, Me.gerarLanceOperationCompleted, userState)
    End Sub
    
    Private Sub OngerarLanceOperationCompleted(ByVal arg As Object)
        If (Not (Me.gerarLanceCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent gerarLanceCompleted(Me, New gerarLanceCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fileSize", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function fileSize() As String
        ' fileSize takes no arguments and returns its value as a String, not a number. Any numeric
        ' use needs a parse on the caller's side.
        Dim results() As Object = Me.Invoke("fileSize", New Object(-1) {})
        Return CType(results(0),String)
    End Function
    
    '''<remarks/>
    Public Overloads Sub fileSizeAsync()
        Me.fileSizeAsync(Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub fileSizeAsync(ByVal userState As Object)
        If (Me.fileSizeOperationCompleted Is Nothing) Then
            Me.fileSizeOperationCompleted = AddressOf Me.OnfileSizeOperationCompleted
        End If
        ' The empty argument array matches the parameterless operation, as in retornaVersao.
        Me.InvokeAsync("fileSize", New Object(-1) {}, Me.fileSizeOperationCompleted, userState)
    End Sub
    
    Private Sub OnfileSizeOperationCompleted(ByVal arg As Object)
        If (Not (Me.fileSizeCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent fileSizeCompleted(Me, New fileSizeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RetornaTamanhoArquivo", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function RetornaTamanhoArquivo(ByVal sCaminho As String) As Integer
        ' The path is sent as a single string argument.
        Dim results() As Object = Me.Invoke("RetornaTamanhoArquivo", New Object() {sCaminho})
        ' The result is an Integer, so it cannot exceed 2,147,483,647 through this signature. A
        ' Nothing element becomes 0 under CType, which callers cannot tell apart from a real zero.
        Return CType(results(0),Integer)
    End Function
    
    '''<remarks/>
    Public Overloads Sub RetornaTamanhoArquivoAsync(ByVal sCaminho As String)
        Me.RetornaTamanhoArquivoAsync(sCaminho, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub RetornaTamanhoArquivoAsync(ByVal sCaminho As String, ByVal userState As Object)
        If (Me.RetornaTamanhoArquivoOperationCompleted Is Nothing) Then
            Me.RetornaTamanhoArquivoOperationCompleted = AddressOf Me.OnRetornaTamanhoArquivoOperationCompleted
        End If
        ' The async form sends the same single path argument and reports the Integer through
        ' RetornaTamanhoArquivoCompletedEventArgs.
        Me.InvokeAsync("RetornaTamanhoArquivo", New Object() {sCaminho}, Me.RetornaTamanhoArquivoOperationCompleted, userState)
    End Sub
    
    Private Sub OnRetornaTamanhoArquivoOperationCompleted(ByVal arg As Object)
        If (Not (Me.RetornaTamanhoArquivoCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent RetornaTamanhoArquivoCompleted(Me, New RetornaTamanhoArquivoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ReadLog", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function ReadLog(ByVal sId As String, ByVal sCaminho As String) As String()
        ' sId and sCaminho go in that order, as in the other operations taking an identifier
        ' followed by a path.
        Dim results() As Object = Me.Invoke("ReadLog", New Object() {sId, sCaminho})
        ' The cast to String() also succeeds on Nothing, so callers must handle Nothing as well as
        ' an empty array.
        Return CType(results(0),String())
    End Function
    
    '''<remarks/>
    Public Overloads Sub ReadLogAsync(ByVal sId As String, ByVal sCaminho As String)
        Me.ReadLogAsync(sId, sCaminho, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub ReadLogAsync(ByVal sId As String, ByVal sCaminho As String, ByVal userState As Object)
        If (Me.ReadLogOperationCompleted Is Nothing) Then
            Me.ReadLogOperationCompleted = AddressOf Me.OnReadLogOperationCompleted
        End If
        Me.InvokeAsync("ReadLog", New Object() {sId, sCaminho}, Me.ReadLogOperationCompleted, userState)
    End Sub
    
    Private Sub OnReadLogOperationCompleted(ByVal arg As Object)
        If (Not (Me.ReadLogCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent ReadLogCompleted(Me, New ReadLogCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/listFiles", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function listFiles(ByVal sId As String, ByVal sFolder As String, ByVal sExtensao As String) As System.Data.DataTable
        ' Three strings go in the order sId, sFolder, sExtensao.
        Dim results() As Object = Me.Invoke("listFiles", New Object() {sId, sFolder, sExtensao})
        ' The DataTable crosses the wire as XML carrying its own schema and is rebuilt on this
        ' side. CType only changes the static type of what the deserializer produced.
        Return CType(results(0),System.Data.DataTable)
    End Function
    
    '''<remarks/>
    Public Overloads Sub listFilesAsync(ByVal sId As String, ByVal sFolder As String, ByVal sExtensao As String)
        Me.listFilesAsync(sId, sFolder, sExtensao, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub listFilesAsync(ByVal sId As String, ByVal sFolder As String, ByVal sExtensao As String, ByVal userState As Object)
        If (Me.listFilesOperationCompleted Is Nothing) Then
            Me.listFilesOperationCompleted = AddressOf Me.OnlistFilesOperationCompleted
        End If
        ' The async call sends the same three strings; the DataTable reaches the handler inside
        ' Results.
        Me.InvokeAsync("listFiles", New Object() {sId, sFolder, sExtensao}, Me.listFilesOperationCompleted, userState)
    End Sub
    
    Private Sub OnlistFilesOperationCompleted(ByVal arg As Object)
        If (Not (Me.listFilesCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent listFilesCompleted(Me, New listFilesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/AtualizaBanco", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function AtualizaBanco(ByVal sId As String, ByVal sCaminho As String, ByVal codJogo As Integer) As String
        ' Three inputs go in the order sId, sCaminho, codJogo, with codJogo boxed as an Integer.
        ' Reordering the array without reordering the signature would serialize each value under
        ' the wrong parameter.
        Dim results() As Object = Me.Invoke("AtualizaBanco", New Object() {sId, sCaminho, codJogo})
        ' A Nothing element yields Nothing as the returned String.
        Return CType(results(0),String)
    End Function
    
    '''<remarks/>
    Public Overloads Sub AtualizaBancoAsync(ByVal sId As String, ByVal sCaminho As String, ByVal codJogo As Integer)
        Me.AtualizaBancoAsync(sId, sCaminho, codJogo, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub AtualizaBancoAsync(ByVal sId As String, ByVal sCaminho As String, ByVal codJogo As Integer, ByVal userState As Object)
        If (Me.AtualizaBancoOperationCompleted Is Nothing) Then
            Me.AtualizaBancoOperationCompleted = AddressOf Me.OnAtualizaBancoOperationCompleted
        End If
        Me.InvokeAsync("AtualizaBanco", New Object() {sId, sCaminho, codJogo}, Me.AtualizaBancoOperationCompleted, userState)
    End Sub
    
    Private Sub OnAtualizaBancoOperationCompleted(ByVal arg As Object)
        If (Not (Me.AtualizaBancoCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent AtualizaBancoCompleted(Me, New AtualizaBancoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/WriteFile", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Sub WriteFile(ByVal sId As String, ByVal FilePath As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal Data() As Byte, ByVal Append As Boolean, ByVal Exception As String)
        ' WriteFile returns nothing. Exception is ByVal here, so unlike DownloadFile it is only
        ' sent and nothing comes back into the caller's variable. Data is encoded as base64 text,
        ' about four characters for every three bytes: 3,000 bytes travel as 4,000 characters.
        ' Append is sent as a Boolean flag alongside.
        Me.Invoke("WriteFile", New Object() {sId, FilePath, Data, Append, Exception})
    End Sub
    
    '''<remarks/>
    Public Overloads Sub WriteFileAsync(ByVal sId As String, ByVal FilePath As String, ByVal Data() As Byte, ByVal Append As Boolean, ByVal Exception As String)
        ' All five inputs pass through unchanged, with Nothing as the shared userState.
        Me.WriteFileAsync(sId, FilePath, Data, Append, Exception, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub WriteFileAsync(ByVal sId As String, ByVal FilePath As String, ByVal Data() As Byte, ByVal Append As Boolean, ByVal Exception As String, ByVal userState As Object)
        If (Me.WriteFileOperationCompleted Is Nothing) Then
            Me.WriteFileOperationCompleted = AddressOf Me.OnWriteFileOperationCompleted
        End If
        ' The byte array is placed into the argument array by reference, alongside the other four
        ' inputs in declared order.
        Me.InvokeAsync("WriteFile", New Object() {sId, FilePath, Data, Append, Exception}, Me.WriteFileOperationCompleted, userState)
    End Sub
    
    Private Sub OnWriteFileOperationCompleted(ByVal arg As Object)
        If (Not (Me.WriteFileCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' With no return value, only Error shows whether the upload failed. If no handler is
            ' attached, a failed write is not reported at all.
            RaiseEvent WriteFileCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/VerificaPontuacao", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function VerificaPontuacao(ByVal CodCompeticao As Integer) As String
        ' CodCompeticao is the only argument and is boxed as an Integer; no sId is sent with this
        ' operation.
        Dim results() As Object = Me.Invoke("VerificaPontuacao", New Object() {CodCompeticao})
        ' The String result is returned as is, Nothing included.
        Return CType(results(0),String)
    End Function
    
    '''<remarks/>
    Public Overloads Sub VerificaPontuacaoAsync(ByVal CodCompeticao As Integer)
        Me.VerificaPontuacaoAsync(CodCompeticao, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub VerificaPontuacaoAsync(ByVal CodCompeticao As Integer, ByVal userState As Object)
        If (Me.VerificaPontuacaoOperationCompleted Is Nothing) Then
            Me.VerificaPontuacaoOperationCompleted = AddressOf Me.OnVerificaPontuacaoOperationCompleted
        End If
        Me.InvokeAsync("VerificaPontuacao", New Object() {CodCompeticao}, Me.VerificaPontuacaoOperationCompleted, userState)
    End Sub
    
    Private Sub OnVerificaPontuacaoOperationCompleted(ByVal arg As Object)
        If (Not (Me.VerificaPontuacaoCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' The string result reaches the handler inside Results.
            RaiseEvent VerificaPontuacaoCompleted(Me, New VerificaPontuacaoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/enviarEmailTeste", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Sub enviarEmailTeste(ByVal sId As String, ByVal codigo As Integer, ByVal codF As Integer)
        ' enviarEmailTeste is a Sub, so success shows only as Invoke returning without an
        ' exception. Both codes are sent as Integers after sId.
        Me.Invoke("enviarEmailTeste", New Object() {sId, codigo, codF})
    End Sub
    
    '''<remarks/>
    Public Overloads Sub enviarEmailTesteAsync(ByVal sId As String, ByVal codigo As Integer, ByVal codF As Integer)
        Me.enviarEmailTesteAsync(sId, codigo, codF, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub enviarEmailTesteAsync(ByVal sId As String, ByVal codigo As Integer, ByVal codF As Integer, ByVal userState As Object)
        If (Me.enviarEmailTesteOperationCompleted Is Nothing) Then
            Me.enviarEmailTesteOperationCompleted = AddressOf Me.OnenviarEmailTesteOperationCompleted
        End If
        ' Completion is reported through plain AsyncCompletedEventArgs, since there is no value to
        ' return.
        Me.InvokeAsync("enviarEmailTeste", New Object() {sId, codigo, codF}, Me.enviarEmailTesteOperationCompleted, userState)
    End Sub
    
    Private Sub OnenviarEmailTesteOperationCompleted(ByVal arg As Object)
        If (Not (Me.enviarEmailTesteCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent enviarEmailTesteCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/gerarBanco", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Sub gerarBanco(ByVal sId As String, ByVal sCodJogo As String, ByVal iCodFederacao As String)
        ' Three strings are sent in the order sId, sCodJogo, iCodFederacao. The wrapper checks
        ' none of them, so empty or Nothing values go to the server unchecked.
        Me.Invoke("gerarBanco", New Object() {sId, sCodJogo, iCodFederacao})
    End Sub
    
    '''<remarks/>
    Public Overloads Sub gerarBancoAsync(ByVal sId As String, ByVal sCodJogo As String, ByVal iCodFederacao As String)
        Me.gerarBancoAsync(sId, sCodJogo, iCodFederacao, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub gerarBancoAsync(ByVal sId As String, ByVal sCodJogo As String, ByVal iCodFederacao As String, ByVal userState As Object)
        If (Me.gerarBancoOperationCompleted Is Nothing) Then
            Me.gerarBancoOperationCompleted = AddressOf Me.OngerarBancoOperationCompleted
        End If
        Me.InvokeAsync("gerarBanco", New Object() {sId, sCodJogo, iCodFederacao}, Me.gerarBancoOperationCompleted, userState)
    End Sub
    
    Private Sub OngerarBancoOperationCompleted(ByVal arg As Object)
        If (Not (Me.gerarBancoCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Only Error, Cancelled and userState are reported, as gerarBanco has no result.
            RaiseEvent gerarBancoCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/DownloadBackup", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function DownloadBackup(ByVal sId As String, ByVal sFile As String, ByVal iOffset As Integer) As <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> Byte()
        ' One call returns one Byte array for the given offset. The wrapper does no looping or
        ' joining of blocks, so any multi-block transfer is driven by the caller. iOffset is an
        ' Integer, capped at 2,147,483,647, unlike the Long Position of DownloadFile.
        Dim results() As Object = Me.Invoke("DownloadBackup", New Object() {sId, sFile, iOffset})
        ' The serializer has already decoded the base64 text into bytes; CType only changes the
        ' static type, and a Nothing element returns Nothing.
        Return CType(results(0),Byte())
    End Function
    
    '''<remarks/>
    Public Overloads Sub DownloadBackupAsync(ByVal sId As String, ByVal sFile As String, ByVal iOffset As Integer)
        Me.DownloadBackupAsync(sId, sFile, iOffset, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub DownloadBackupAsync(ByVal sId As String, ByVal sFile As String, ByVal iOffset As Integer, ByVal userState As Object)
        If (Me.DownloadBackupOperationCompleted Is Nothing) Then
            Me.DownloadBackupOperationCompleted = AddressOf Me.OnDownloadBackupOperationCompleted
        End If
        ' The async form sends the same three values; the returned block reaches the handler
        ' inside Results.
        Me.InvokeAsync("DownloadBackup", New Object() {sId, sFile, iOffset}, Me.DownloadBackupOperationCompleted, userState)
    End Sub
    
    Private Sub OnDownloadBackupOperationCompleted(ByVal arg As Object)
        If (Not (Me.DownloadBackupCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent DownloadBackupCompleted(Me, New DownloadBackupCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/EnviarArquivos", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function EnviarArquivos(ByVal sId As String, ByVal iCodJogo As Integer, ByVal iOffset As Integer) As <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> Byte()
        ' Same request shape as DownloadBackup, but the data is selected by an Integer iCodJogo
        ' instead of a file name string. iOffset has the same Integer limit.
        Dim results() As Object = Me.Invoke("EnviarArquivos", New Object() {sId, iCodJogo, iOffset})
        ' A Nothing element returns Nothing rather than an empty array, so callers must check for
        ' both.
        Return CType(results(0),Byte())
    End Function
    
    '''<remarks/>
    Public Overloads Sub EnviarArquivosAsync(ByVal sId As String, ByVal iCodJogo As Integer, ByVal iOffset As Integer)
        Me.EnviarArquivosAsync(sId, iCodJogo, iOffset, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub EnviarArquivosAsync(ByVal sId As String, ByVal iCodJogo As Integer, ByVal iOffset As Integer, ByVal userState As Object)
        If (Me.EnviarArquivosOperationCompleted Is Nothing) Then
            Me.EnviarArquivosOperationCompleted = AddressOf Me.OnEnviarArquivosOperationCompleted
        End If
        Me.InvokeAsync("EnviarArquivos", New Object() {sId, iCodJogo, iOffset}, Me.EnviarArquivosOperationCompleted, userState)
    End Sub
    
    Private Sub OnEnviarArquivosOperationCompleted(ByVal arg As Object)
        If (Not (Me.EnviarArquivosCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' The byte block travels to the handler inside Results, next to Error and Cancelled.
            RaiseEvent EnviarArquivosCompleted(Me, New EnviarArquivosCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RetornaTamanho", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function RetornaTamanho(ByVal sId As String, ByVal iCodJogo As Integer) As Integer
        ' Sends sId and iCodJogo, the same pair DeletaArquivo sends.
        Dim results() As Object = Me.Invoke("RetornaTamanho", New Object() {sId, iCodJogo})
        ' CType unboxes the Integer result, turning a Nothing element into 0.
        Return CType(results(0),Integer)
    End Function
    
    '''<remarks/>
    Public Overloads Sub RetornaTamanhoAsync(ByVal sId As String, ByVal iCodJogo As Integer)
        Me.RetornaTamanhoAsync(sId, iCodJogo, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub RetornaTamanhoAsync(ByVal sId As String, ByVal iCodJogo As Integer, ByVal userState As Object)
        If (Me.RetornaTamanhoOperationCompleted Is Nothing) Then
            Me.RetornaTamanhoOperationCompleted = AddressOf Me.OnRetornaTamanhoOperationCompleted
        End If
        Me.InvokeAsync("RetornaTamanho", New Object() {sId, iCodJogo}, Me.RetornaTamanhoOperationCompleted, userState)
    End Sub
    
    Private Sub OnRetornaTamanhoOperationCompleted(ByVal arg As Object)
        If (Not (Me.RetornaTamanhoCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent RetornaTamanhoCompleted(Me, New RetornaTamanhoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/DeletaArquivo", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Sub DeletaArquivo(ByVal sId As String, ByVal iCodJogo As Integer)
        ' DeletaArquivo is a Sub: completing without an exception is the only sign of success.
        Me.Invoke("DeletaArquivo", New Object() {sId, iCodJogo})
    End Sub
    
    '''<remarks/>
    Public Overloads Sub DeletaArquivoAsync(ByVal sId As String, ByVal iCodJogo As Integer)
        Me.DeletaArquivoAsync(sId, iCodJogo, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub DeletaArquivoAsync(ByVal sId As String, ByVal iCodJogo As Integer, ByVal userState As Object)
        If (Me.DeletaArquivoOperationCompleted Is Nothing) Then
            Me.DeletaArquivoOperationCompleted = AddressOf Me.OnDeletaArquivoOperationCompleted
        End If
        ' The same two arguments as the blocking form are sent; only Error and Cancelled come back
        ' through the event.
        Me.InvokeAsync("DeletaArquivo", New Object() {sId, iCodJogo}, Me.DeletaArquivoOperationCompleted, userState)
    End Sub
    
    Private Sub OnDeletaArquivoOperationCompleted(ByVal arg As Object)
        If (Not (Me.DeletaArquivoCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' No result exists, so plain AsyncCompletedEventArgs is used, as for the other
            ' operations with no return value.
            RaiseEvent DeletaArquivoCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    Public Shadows Sub CancelAsync(ByVal userState As Object)
        ' Forwards to the base class, which matches the pending call by the same userState object
        ' given to the Async overload. Callers who want to cancel must keep a reference to the
        ' state they passed.
        MyBase.CancelAsync(userState)
    End Sub
    
    ''' <summary>
    ''' Decides whether a URL counts as a local development endpoint for the credential logic in the
    ''' constructor and the Url setter.
    ''' </summary>
    Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
        ' Nothing and the empty string return False before any parsing.
        If ((url Is Nothing)  _
                    OrElse (url Is String.Empty)) Then
            Return false
        End If
        ' A relative or malformed URL makes the Uri constructor throw UriFormatException. That
        ' exception propagates out of the constructor or the Url setter, whichever called this.
        Dim wsUri As System.Uri = New System.Uri(url)
        If ((wsUri.Port >= 1024)  _
                    AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
            Return true
        End If
        ' Every other URL, remote hosts included, is treated as non-local.
        Return false
    End Function
End Class
