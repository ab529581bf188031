' Defines the request and reply message shapes for three service operations: WriteFile,
' EnviarArquivos and DownloadVersao. Each request class and its matching response class are
' wrapped message contracts, so their public fields travel as ordered child elements inside a
' wrapper element named after the operation. Byte-array fields are marked as base64Binary, so
' binary content goes on the wire as base64 text. Both the element names and the namespace must
' match what the service expects, or it will not recognise the messages.
Imports System.Xml.Serialization
Imports System.ComponentModel
Imports System.ServiceModel

Namespace ConexaoSqlServer
    
    ''' <summary>
    ''' IsWrapped puts the four body fields inside one WriteFile element instead of sending them as
    ''' siblings, and the WrapperName must equal the operation's request element name.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="WriteFile", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true)>  _
    Public Class WriteFileRequest
        
        ''' <summary>
        ''' Order sets where each element sits in the wrapper: sId (0), FilePath (1), Data (2),
        ''' Append (3); changing these numbers changes the wire layout the service parses.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public sId As String
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=1)>  _
        Public FilePath As String
        
        ''' <summary>
        ''' DataType base64Binary makes the XML serializer write this byte array as a single base64
        ''' string rather than as one element per byte.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=2),  _
         System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")>  _
        Public Data() As Byte
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=3)>  _
        Public Append As Boolean
        
        ''' <summary>
        ''' The parameterless constructor lets the serializer create an empty instance and then fill
        ''' the public fields from the incoming message.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Each parameter shares its field's name, so Me. is needed to assign the field; without
        ''' it, each assignment would only set the parameter to itself.
        ''' </summary>
        Public Sub New(ByVal sId As String, ByVal FilePath As String, ByVal Data() As Byte, ByVal Append As Boolean)
            MyBase.New
            Me.sId = sId
            Me.FilePath = FilePath
            Me.Data = Data
            Me.Append = Append
        End Sub
    End Class
    
    ''' <summary>
    ''' This response declares no body members, so its wrapper element is empty and the reply
    ''' carries no data back to the caller.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="WriteFileResponse", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true)>  _
    Public Class WriteFileResponse
        
        Public Sub New()
            MyBase.New
        End Sub
    End Class
    
    ''' <summary>
    ''' The wrapper element is named EnviarArquivos, and its four fields are serialized in the order
    ''' sId, iCodJogo, iCodFederacao, iOffset, as given by their Order values.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="EnviarArquivos", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true)>  _
    Public Class EnviarArquivosRequest
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public sId As String
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=1)>  _
        Public iCodJogo As Integer
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=2)>  _
        Public iCodFederacao As Integer
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=3)>  _
        Public iOffset As Integer
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Copies all four arguments into the fields of the same name, so a caller can build the
        ''' whole request in one expression.
        ''' </summary>
        Public Sub New(ByVal sId As String, ByVal iCodJogo As Integer, ByVal iCodFederacao As Integer, ByVal iOffset As Integer)
            MyBase.New
            Me.sId = sId
            Me.iCodJogo = iCodJogo
            Me.iCodFederacao = iCodFederacao
            Me.iOffset = iOffset
        End Sub
    End Class
    
    ''' <summary>
    ''' The wrapped reply holds one element, EnviarArquivosResult, which carries the operation's
    ''' return value as bytes.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="EnviarArquivosResponse", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true)>  _
    Public Class EnviarArquivosResponse
        
        ''' <summary>
        ''' Marked as base64Binary, like the other byte fields, so the returned bytes arrive as
        ''' base64 text and are decoded back into the array.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=0),  _
         System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")>  _
        Public EnviarArquivosResult() As Byte
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal EnviarArquivosResult() As Byte)
            MyBase.New
            Me.EnviarArquivosResult = EnviarArquivosResult
        End Sub
    End Class
    
    ''' <summary>
    ''' Three fields go into the DownloadVersao wrapper in the order sId, sFile, iOffset.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="DownloadVersao", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true)>  _
    Public Class DownloadVersaoRequest
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public sId As String
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=1)>  _
        Public sFile As String
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=2)>  _
        Public iOffset As Integer
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal sId As String, ByVal sFile As String, ByVal iOffset As Integer)
            MyBase.New
            Me.sId = sId
            Me.sFile = sFile
            Me.iOffset = iOffset
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="DownloadVersaoResponse", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true)>  _
    Public Class DownloadVersaoResponse
        
        ''' <summary>
        ''' Holds the operation's return bytes, which are carried as base64 text inside the
        ''' DownloadVersaoResponse wrapper.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=0),  _
         System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")>  _
        Public DownloadVersaoResult() As Byte
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Lets a caller build a reply with the result array already set, without assigning the
        ''' field afterwards.
        ''' </summary>
        Public Sub New(ByVal DownloadVersaoResult() As Byte)
            MyBase.New
            Me.DownloadVersaoResult = DownloadVersaoResult
        End Sub
    End Class
    
End Namespace
