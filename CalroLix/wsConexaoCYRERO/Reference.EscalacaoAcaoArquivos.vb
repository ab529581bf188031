' Defines the client-side types a WCF caller uses to exchange XML with a SOAP service: three data
' classes that XmlSerializer maps to elements in the service's namespace, and wrapped
' request/response message contracts for the WriteFile, EnviarArquivos and DownloadVersao
' operations. The caller fills a request through its constructor or public fields, WCF writes the
' body members as children of a wrapper element in the given Order, and the reply is read back
' into the matching response object through its parameterless constructor. Each data class keeps
' its state in private backing fields behind public properties, and every setter stores the value
' and then raises PropertyChanged with that property's name. Element names come from member names
' and positions come from Order values, so renaming or reordering a member changes the XML the
' service receives.
Imports System.ComponentModel
Imports System.ServiceModel
Imports System.xml.Serialization

Namespace wsConexaoCYRERO
    
    ''' <summary>
    ''' Serializable and DesignerCategory("code") do not change the XML shape; XmlType places the
    ''' type in the service's namespace, and DebuggerStepThrough makes the debugger step over these
    ''' accessors instead of into them.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class DBESCALACAOPROFISSIONAL
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Every backing field starts at its type's default (False, Nothing, 0 or Date's default
        ''' value). XmlSerializer always writes value-type members, so an unassigned Integer goes
        ''' out as 0 and an unassigned Boolean as false, while a String left as Nothing is omitted
        ''' from the XML.
        ''' </summary>
        Private gERALOGField As Boolean
        
        ''' <summary>
        ''' Left as Nothing, IPADDR produces no element at all, so the service sees it as missing
        ''' rather than as an empty string.
        ''' </summary>
        Private iPADDRField As String
        
        ''' <summary>
        ''' Integer key sent at Order 2; an instance built without setting it carries 0, which the
        ''' receiver cannot tell apart from a real value of 0.
        ''' </summary>
        Private pKCODESCALACAOPROFISSIONALField As Integer
        
        Private cODJOGOField As Integer
        
        Private cODPROFISSIONALFILIADOField As Integer
        
        Private cODFUNCAOTECNICAField As Integer
        
        ''' <summary>
        ''' Written as xs:dateTime. An unset field is sent as Date's default value, not left out, so
        ''' "not filled" cannot be detected from the XML.
        ''' </summary>
        Private dATCTRINCLUSAOField As Date
        
        Private nOMCTRACESSOField As String
        
        Private nOMCTRPROCESSOField As String
        
        Private cODTIMEField As Integer
        
        Private qTDFALTAField As Integer
        
        Private iNDDESQUALIFICADOField As Boolean
        
        ''' <summary>
        ''' Once any element of the class has an Order, XmlSerializer requires an Order on every
        ''' serialized member, so any new property needs its own unique Order. The number, not the
        ''' declaration position, fixes where the element appears (GERALOG first at 0, IPADDR at 1,
        ''' and so on).
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property GERALOG() As Boolean
            Get
                Return Me.gERALOGField
            End Get
            Set
                ' Stores first and notifies second, so a PropertyChanged handler that reads
                ' GERALOG back sees the new value.
                Me.gERALOGField = value
                ' There is no equality check, so assigning the same value again still raises the
                ' event. XmlSerializer sets public properties while reading XML, which raises it
                ' too.
                Me.RaisePropertyChanged("GERALOG")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property IPADDR() As String
            Get
                Return Me.iPADDRField
            End Get
            Set
                Me.iPADDRField = value
                Me.RaisePropertyChanged("IPADDR")
            End Set
        End Property
        
        ''' <summary>
        ''' Order 2 puts this key right after the two leading elements (GERALOG, IPADDR) shared by
        ''' all three data classes.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
        Public Property PKCODESCALACAOPROFISSIONAL() As Integer
            Get
                Return Me.pKCODESCALACAOPROFISSIONALField
            End Get
            Set
                Me.pKCODESCALACAOPROFISSIONALField = value
                Me.RaisePropertyChanged("PKCODESCALACAOPROFISSIONAL")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
        Public Property CODJOGO() As Integer
            Get
                Return Me.cODJOGOField
            End Get
            Set
                Me.cODJOGOField = value
                Me.RaisePropertyChanged("CODJOGO")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=4)>  _
        Public Property CODPROFISSIONALFILIADO() As Integer
            Get
                Return Me.cODPROFISSIONALFILIADOField
            End Get
            Set
                Me.cODPROFISSIONALFILIADOField = value
                Me.RaisePropertyChanged("CODPROFISSIONALFILIADO")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=5)>  _
        Public Property CODFUNCAOTECNICA() As Integer
            Get
                Return Me.cODFUNCAOTECNICAField
            End Get
            Set
                Me.cODFUNCAOTECNICAField = value
                Me.RaisePropertyChanged("CODFUNCAOTECNICA")
            End Set
        End Property
        
        ''' <summary>
        ''' Same Date rule as the other date members: the default value is serialized rather than
        ''' omitted.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=6)>  _
        Public Property DATCTRINCLUSAO() As Date
            Get
                Return Me.dATCTRINCLUSAOField
            End Get
            Set
                Me.dATCTRINCLUSAOField = value
                Me.RaisePropertyChanged("DATCTRINCLUSAO")
            End Set
        End Property
        
        ''' <summary>
        ''' Both NOMCTR strings follow the String rule: Nothing drops the element, and an empty
        ''' string sends an empty element.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=7)>  _
        Public Property NOMCTRACESSO() As String
            Get
                Return Me.nOMCTRACESSOField
            End Get
            Set
                Me.nOMCTRACESSOField = value
                Me.RaisePropertyChanged("NOMCTRACESSO")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=8)>  _
        Public Property NOMCTRPROCESSO() As String
            Get
                Return Me.nOMCTRPROCESSOField
            End Get
            Set
                Me.nOMCTRPROCESSOField = value
                Me.RaisePropertyChanged("NOMCTRPROCESSO")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=9)>  _
        Public Property CODTIME() As Integer
            Get
                Return Me.cODTIMEField
            End Get
            Set
                Me.cODTIMEField = value
                Me.RaisePropertyChanged("CODTIME")
            End Set
        End Property
        
        ''' <summary>
        ''' In this class QTDFALTA sits at Order 10 and INDDESQUALIFICADO at 11; DBESCALACAOJOGO
        ''' uses 11 and 15 for the same names, so the two types cannot be swapped in the XML even
        ''' where member names match.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=10)>  _
        Public Property QTDFALTA() As Integer
            Get
                Return Me.qTDFALTAField
            End Get
            Set
                Me.qTDFALTAField = value
                Me.RaisePropertyChanged("QTDFALTA")
            End Set
        End Property
        
        ''' <summary>
        ''' Boolean members are always written as true or false; an instance never assigned one
        ''' sends false.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=11)>  _
        Public Property INDDESQUALIFICADO() As Boolean
            Get
                Return Me.iNDDESQUALIFICADOField
            End Get
            Set
                Me.iNDDESQUALIFICADOField = value
                Me.RaisePropertyChanged("INDDESQUALIFICADO")
            End Set
        End Property
        
        ''' <summary>
        ''' XmlSerializer ignores events, so subscribers play no part in what is sent; binding code
        ''' that watches the setters attaches here.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Protected so a derived class can raise the same notification for its own members through
        ''' this one event.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' In VB, RaiseEvent does nothing when no handler is attached, which is why setters can
            ' call this without a null check; a new event-args object is allocated on each set.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Follows the same pattern and serialization rules as DBESCALACAOPROFISSIONAL, with 21
    ''' elements numbered 0 to 20. It repeats GERALOG, IPADDR, CODJOGO, DATCTRINCLUSAO,
    ''' NOMCTRACESSO, NOMCTRPROCESSO, CODTIME and INDDESQUALIFICADO, some at the same Order and some
    ''' at a different one.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class DBESCALACAOJOGO
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' The eight Boolean fields below always go on the wire, so false cannot mean "not
        ''' provided" for any of them.
        ''' </summary>
        Private gERALOGField As Boolean
        
        Private iPADDRField As String
        
        ''' <summary>
        ''' Key field sent at Order 2. It defaults to 0 until assigned, exactly like the other
        ''' class's key.
        ''' </summary>
        Private pKCODESCALACAOJOGOField As Integer
        
        Private cODJOGOField As Integer
        
        Private cODATLETAField As Integer
        
        ''' <summary>
        ''' Plain Integer with no range check in the setter, so negative or zero values are stored
        ''' and sent unchanged.
        ''' </summary>
        Private nUMCAMISAField As Integer
        
        Private dATCTRINCLUSAOField As Date
        
        Private nOMCTRACESSOField As String
        
        Private nOMCTRPROCESSOField As String
        
        Private cODTIMEField As Integer
        
        Private qTDPONTUACAOField As Integer
        
        Private qTDFALTAField As Integer
        
        Private iNDTITULARField As Boolean
        
        Private iNDCAPITAOField As Boolean
        
        Private qTDTEMPOJOGADOField As Integer
        
        Private iNDDESQUALIFICADOField As Boolean
        
        Private iNDTITULARENTRADAField As Boolean
        
        Private iNDRELATORIOField As Boolean
        
        Private iNDLIBEROField As Boolean
        
        Private iNDDESQUALIFICADOSETField As Boolean
        
        Private iNDSEMCONDICAOField As Boolean
        
        ''' <summary>
        ''' Order here and in the properties below must stay unique across the class; adding a
        ''' member without Order makes XmlSerializer reject the type when it builds its serializer.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property GERALOG() As Boolean
            Get
                Return Me.gERALOGField
            End Get
            Set
                ' Same assign-then-notify order as every setter in this document; handlers always
                ' observe the value already stored.
                Me.gERALOGField = value
                Me.RaisePropertyChanged("GERALOG")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property IPADDR() As String
            Get
                Return Me.iPADDRField
            End Get
            Set
                Me.iPADDRField = value
                Me.RaisePropertyChanged("IPADDR")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
        Public Property PKCODESCALACAOJOGO() As Integer
            Get
                Return Me.pKCODESCALACAOJOGOField
            End Get
            Set
                Me.pKCODESCALACAOJOGOField = value
                Me.RaisePropertyChanged("PKCODESCALACAOJOGO")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
        Public Property CODJOGO() As Integer
            Get
                Return Me.cODJOGOField
            End Get
            Set
                Me.cODJOGOField = value
                Me.RaisePropertyChanged("CODJOGO")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=4)>  _
        Public Property CODATLETA() As Integer
            Get
                Return Me.cODATLETAField
            End Get
            Set
                Me.cODATLETAField = value
                Me.RaisePropertyChanged("CODATLETA")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=5)>  _
        Public Property NUMCAMISA() As Integer
            Get
                Return Me.nUMCAMISAField
            End Get
            Set
                Me.nUMCAMISAField = value
                Me.RaisePropertyChanged("NUMCAMISA")
            End Set
        End Property
        
        ''' <summary>
        ''' Sent as xs:dateTime even when never assigned, with the type's default value.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=6)>  _
        Public Property DATCTRINCLUSAO() As Date
            Get
                Return Me.dATCTRINCLUSAOField
            End Get
            Set
                Me.dATCTRINCLUSAOField = value
                Me.RaisePropertyChanged("DATCTRINCLUSAO")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=7)>  _
        Public Property NOMCTRACESSO() As String
            Get
                Return Me.nOMCTRACESSOField
            End Get
            Set
                Me.nOMCTRACESSOField = value
                Me.RaisePropertyChanged("NOMCTRACESSO")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=8)>  _
        Public Property NOMCTRPROCESSO() As String
            Get
                Return Me.nOMCTRPROCESSOField
            End Get
            Set
                Me.nOMCTRPROCESSOField = value
                Me.RaisePropertyChanged("NOMCTRPROCESSO")
            End Set
        End Property
        
        ''' <summary>
        ''' CODTIME sits at Order 9 here, as in DBESCALACAOPROFISSIONAL; DBACAOJOGO puts it at 19.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=9)>  _
        Public Property CODTIME() As Integer
            Get
                Return Me.cODTIMEField
            End Get
            Set
                Me.cODTIMEField = value
                Me.RaisePropertyChanged("CODTIME")
            End Set
        End Property
        
        ''' <summary>
        ''' Stored and sent as given; the setter neither validates nor derives it from any other
        ''' member.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=10)>  _
        Public Property QTDPONTUACAO() As Integer
            Get
                Return Me.qTDPONTUACAOField
            End Get
            Set
                Me.qTDPONTUACAOField = value
                Me.RaisePropertyChanged("QTDPONTUACAO")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=11)>  _
        Public Property QTDFALTA() As Integer
            Get
                Return Me.qTDFALTAField
            End Get
            Set
                Me.qTDFALTAField = value
                Me.RaisePropertyChanged("QTDFALTA")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=12)>  _
        Public Property INDTITULAR() As Boolean
            Get
                Return Me.iNDTITULARField
            End Get
            Set
                Me.iNDTITULARField = value
                Me.RaisePropertyChanged("INDTITULAR")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=13)>  _
        Public Property INDCAPITAO() As Boolean
            Get
                Return Me.iNDCAPITAOField
            End Get
            Set
                Me.iNDCAPITAOField = value
                Me.RaisePropertyChanged("INDCAPITAO")
            End Set
        End Property
        
        ''' <summary>
        ''' Like every Integer member, this is serialized even when left at 0.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=14)>  _
        Public Property QTDTEMPOJOGADO() As Integer
            Get
                Return Me.qTDTEMPOJOGADOField
            End Get
            Set
                Me.qTDTEMPOJOGADOField = value
                Me.RaisePropertyChanged("QTDTEMPOJOGADO")
            End Set
        End Property
        
        ''' <summary>
        ''' INDDESQUALIFICADO is Order 15 here and INDDESQUALIFICADOSET is Order 19; they are
        ''' separate elements, and setting one does not touch the other.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=15)>  _
        Public Property INDDESQUALIFICADO() As Boolean
            Get
                Return Me.iNDDESQUALIFICADOField
            End Get
            Set
                Me.iNDDESQUALIFICADOField = value
                Me.RaisePropertyChanged("INDDESQUALIFICADO")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=16)>  _
        Public Property INDTITULARENTRADA() As Boolean
            Get
                Return Me.iNDTITULARENTRADAField
            End Get
            Set
                Me.iNDTITULARENTRADAField = value
                Me.RaisePropertyChanged("INDTITULARENTRADA")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=17)>  _
        Public Property INDRELATORIO() As Boolean
            Get
                Return Me.iNDRELATORIOField
            End Get
            Set
                Me.iNDRELATORIOField = value
                Me.RaisePropertyChanged("INDRELATORIO")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=18)>  _
        Public Property INDLIBERO() As Boolean
            Get
                Return Me.iNDLIBEROField
            End Get
            Set
                Me.iNDLIBEROField = value
                Me.RaisePropertyChanged("INDLIBERO")
            End Set
        End Property
        
        ''' <summary>
        ''' Each INDxxx flag has its own backing field and notification name, so a handler can tell
        ''' exactly which flag changed from PropertyName.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=19)>  _
        Public Property INDDESQUALIFICADOSET() As Boolean
            Get
                Return Me.iNDDESQUALIFICADOSETField
            End Get
            Set
                Me.iNDDESQUALIFICADOSETField = value
                Me.RaisePropertyChanged("INDDESQUALIFICADOSET")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=20)>  _
        Public Property INDSEMCONDICAO() As Boolean
            Get
                Return Me.iNDSEMCONDICAOField
            End Get
            Set
                Me.iNDSEMCONDICAOField = value
                Me.RaisePropertyChanged("INDSEMCONDICAO")
            End Set
        End Property
        
        ''' <summary>
        ''' Implements the interface's event directly. Nothing here detaches handlers, so
        ''' subscribers keep a reference to any instance they are attached to.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' Passes Me as sender, so one handler attached to several instances can tell which
            ' object changed.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Third data class under the same rules: 21 elements at Orders 0 to 20, with the shared
    ''' GERALOG/IPADDR pair first. The key moves to PKCODACAOJOGO and CODTIME to Order 19.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class DBACAOJOGO
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        Private gERALOGField As Boolean
        
        Private iPADDRField As String
        
        ''' <summary>
        ''' Integer key at Order 2, defaulting to 0 like the keys of the other two classes.
        ''' </summary>
        Private pKCODACAOJOGOField As Integer
        
        Private cODFUNDAMENTOField As Integer
        
        Private cODJOGOField As Integer
        
        Private nUMETAPAField As Integer
        
        Private dATCTRINCLUSAOField As Date
        
        Private nOMCTRACESSOField As String
        
        Private nOMCTRPROCESSOField As String
        
        ''' <summary>
        ''' NUMSEQUENCIA is stored exactly as assigned; nothing here generates or increments it.
        ''' </summary>
        Private nUMSEQUENCIAField As Integer
        
        Private cODPROFISSIONALFILIADOField As Integer
        
        Private qTDTEMPOJOGOField As Integer
        
        Private cODATLETAField As Integer
        
        ''' <summary>
        ''' A second Date member besides DATCTRINCLUSAO; both are always serialized, so leaving
        ''' either unset sends Date's default value.
        ''' </summary>
        Private dATTEMPOCORRIDOField As Date
        
        Private qTDTEMPOSINCRONIAField As Integer
        
        Private cODVIDEOJOGOField As Integer
        
        Private cODATLETASAQUEField As Integer
        
        ''' <summary>
        ''' The two QTDPLACAREQUIPE fields are separate Integers at Orders 17 and 18; neither setter
        ''' reads or updates the other.
        ''' </summary>
        Private qTDPLACAREQUIPEAField As Integer
        
        Private qTDPLACAREQUIPEBField As Integer
        
        Private cODTIMEField As Integer
        
        ''' <summary>
        ''' Last element (Order 20) and the only String here besides IPADDR and the two NOMCTR
        ''' members; Nothing leaves it out of the XML.
        ''' </summary>
        Private dSCMOTIVOField As String
        
        ''' <summary>
        ''' Same leading pair as the other data classes: GERALOG at 0 and IPADDR at 1.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property GERALOG() As Boolean
            Get
                Return Me.gERALOGField
            End Get
            Set
                Me.gERALOGField = value
                Me.RaisePropertyChanged("GERALOG")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property IPADDR() As String
            Get
                Return Me.iPADDRField
            End Get
            Set
                Me.iPADDRField = value
                Me.RaisePropertyChanged("IPADDR")
            End Set
        End Property
        
        ''' <summary>
        ''' A fresh instance has PKCODACAOJOGO = 0 until the caller or the deserializer sets it.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
        Public Property PKCODACAOJOGO() As Integer
            Get
                Return Me.pKCODACAOJOGOField
            End Get
            Set
                Me.pKCODACAOJOGOField = value
                Me.RaisePropertyChanged("PKCODACAOJOGO")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
        Public Property CODFUNDAMENTO() As Integer
            Get
                Return Me.cODFUNDAMENTOField
            End Get
            Set
                Me.cODFUNDAMENTOField = value
                Me.RaisePropertyChanged("CODFUNDAMENTO")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=4)>  _
        Public Property CODJOGO() As Integer
            Get
                Return Me.cODJOGOField
            End Get
            Set
                Me.cODJOGOField = value
                Me.RaisePropertyChanged("CODJOGO")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=5)>  _
        Public Property NUMETAPA() As Integer
            Get
                Return Me.nUMETAPAField
            End Get
            Set
                Me.nUMETAPAField = value
                Me.RaisePropertyChanged("NUMETAPA")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=6)>  _
        Public Property DATCTRINCLUSAO() As Date
            Get
                Return Me.dATCTRINCLUSAOField
            End Get
            Set
                Me.dATCTRINCLUSAOField = value
                Me.RaisePropertyChanged("DATCTRINCLUSAO")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=7)>  _
        Public Property NOMCTRACESSO() As String
            Get
                Return Me.nOMCTRACESSOField
            End Get
            Set
                Me.nOMCTRACESSOField = value
                Me.RaisePropertyChanged("NOMCTRACESSO")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=8)>  _
        Public Property NOMCTRPROCESSO() As String
            Get
                Return Me.nOMCTRPROCESSOField
            End Get
            Set
                Me.nOMCTRPROCESSOField = value
                Me.RaisePropertyChanged("NOMCTRPROCESSO")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=9)>  _
        Public Property NUMSEQUENCIA() As Integer
            Get
                Return Me.nUMSEQUENCIAField
            End Get
            Set
                Me.nUMSEQUENCIAField = value
                Me.RaisePropertyChanged("NUMSEQUENCIA")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=10)>  _
        Public Property CODPROFISSIONALFILIADO() As Integer
            Get
                Return Me.cODPROFISSIONALFILIADOField
            End Get
            Set
                Me.cODPROFISSIONALFILIADOField = value
                Me.RaisePropertyChanged("CODPROFISSIONALFILIADO")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=11)>  _
        Public Property QTDTEMPOJOGO() As Integer
            Get
                Return Me.qTDTEMPOJOGOField
            End Get
            Set
                Me.qTDTEMPOJOGOField = value
                Me.RaisePropertyChanged("QTDTEMPOJOGO")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=12)>  _
        Public Property CODATLETA() As Integer
            Get
                Return Me.cODATLETAField
            End Get
            Set
                Me.cODATLETAField = value
                Me.RaisePropertyChanged("CODATLETA")
            End Set
        End Property
        
        ''' <summary>
        ''' The setter takes any Date without checks; a value that is never set still serializes as
        ''' the type's default.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=13)>  _
        Public Property DATTEMPOCORRIDO() As Date
            Get
                Return Me.dATTEMPOCORRIDOField
            End Get
            Set
                Me.dATTEMPOCORRIDOField = value
                Me.RaisePropertyChanged("DATTEMPOCORRIDO")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=14)>  _
        Public Property QTDTEMPOSINCRONIA() As Integer
            Get
                Return Me.qTDTEMPOSINCRONIAField
            End Get
            Set
                Me.qTDTEMPOSINCRONIAField = value
                Me.RaisePropertyChanged("QTDTEMPOSINCRONIA")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=15)>  _
        Public Property CODVIDEOJOGO() As Integer
            Get
                Return Me.cODVIDEOJOGOField
            End Get
            Set
                Me.cODVIDEOJOGOField = value
                Me.RaisePropertyChanged("CODVIDEOJOGO")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=16)>  _
        Public Property CODATLETASAQUE() As Integer
            Get
                Return Me.cODATLETASAQUEField
            End Get
            Set
                Me.cODATLETASAQUEField = value
                Me.RaisePropertyChanged("CODATLETASAQUE")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=17)>  _
        Public Property QTDPLACAREQUIPEA() As Integer
            Get
                Return Me.qTDPLACAREQUIPEAField
            End Get
            Set
                Me.qTDPLACAREQUIPEAField = value
                Me.RaisePropertyChanged("QTDPLACAREQUIPEA")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=18)>  _
        Public Property QTDPLACAREQUIPEB() As Integer
            Get
                Return Me.qTDPLACAREQUIPEBField
            End Get
            Set
                Me.qTDPLACAREQUIPEBField = value
                Me.RaisePropertyChanged("QTDPLACAREQUIPEB")
            End Set
        End Property
        
        ''' <summary>
        ''' Order 19 here, against 9 in the other two classes; moving it would change where the
        ''' element appears in this type's XML.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=19)>  _
        Public Property CODTIME() As Integer
            Get
                Return Me.cODTIMEField
            End Get
            Set
                Me.cODTIMEField = value
                Me.RaisePropertyChanged("CODTIME")
            End Set
        End Property
        
        ''' <summary>
        ''' An empty string and Nothing differ on the wire: an empty string sends an empty DSCMOTIVO
        ''' element, while Nothing sends none.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=20)>  _
        Public Property DSCMOTIVO() As String
            Get
                Return Me.dSCMOTIVOField
            End Get
            Set
                Me.dSCMOTIVOField = value
                Me.RaisePropertyChanged("DSCMOTIVO")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Same helper as in the other data classes; each class declares its own copy, so there is
        ''' no shared base.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Message contract for WriteFile. IsWrapped puts the four body members inside a WriteFile
    ''' element in the service namespace, and EditorBrowsable(Advanced) hides the type from default
    ''' IntelliSense listings. Since no Name is given, each element takes the field's name, so
    ''' renaming a field changes the XML.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="WriteFile", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true)>  _
    Public Class WriteFileRequest
        
        ''' <summary>
        ''' sId is the first body member (Order 0) in all three request types.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public sId As String
        
        ''' <summary>
        ''' The path string is sent exactly as given; nothing here checks or normalizes it.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=1)>  _
        Public FilePath As String
        
        ''' <summary>
        ''' base64Binary sends the bytes as base64 text, which adds about a third: a 3,000-byte
        ''' array becomes 4,000 characters of XML. A Nothing array produces no element.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=2),  _
         System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")>  _
        Public Data() As Byte
        
        ''' <summary>
        ''' Boolean body member at Order 3, always sent as true or false.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=3)>  _
        Public Append As Boolean
        
        ''' <summary>
        ''' The parameterless constructor lets WCF create an empty instance; every field then stays
        ''' Nothing, 0 or False until assigned.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Me. is needed because the parameters share the field names and would otherwise shadow
        ''' them. Arrays are reference types, so Data keeps the caller's array, and changes made to
        ''' it before the call is serialized appear in what is sent.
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
    ''' Wrapped reply with no body members: the WriteFileResponse element carries no data, so a
    ''' normal return only shows that a non-fault reply came back.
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
    ''' Wrapped request for EnviarArquivos: a string followed by three Integers at Orders 1 to 3.
    ''' All three Integers are sent even when left at 0.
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
        
        ''' <summary>
        ''' iOffset is forwarded unchanged; nothing on this side checks its range or sign.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=3)>  _
        Public iOffset As Integer
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Assigns in the same order as the body members; callers must pass the two code arguments
        ''' in declaration order, since both are Integer and a swap compiles silently.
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
    ''' Reply for EnviarArquivos. Its one body member is a base64Binary byte array, decoded back
    ''' into raw bytes on receipt.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="EnviarArquivosResponse", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true)>  _
    Public Class EnviarArquivosResponse
        
        ''' <summary>
        ''' If the reply has no EnviarArquivosResult element the field stays Nothing; an empty
        ''' element gives a zero-length array, so callers should handle both cases.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=0),  _
         System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")>  _
        Public EnviarArquivosResult() As Byte
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' This constructor stores the array reference as given; the parameterless one is what a
        ''' reply uses when it is read.
        ''' </summary>
        Public Sub New(ByVal EnviarArquivosResult() As Byte)
            MyBase.New
            Me.EnviarArquivosResult = EnviarArquivosResult
        End Sub
    End Class
    
    ''' <summary>
    ''' Wrapped request for DownloadVersao: sId, a file name string and an Integer offset at Orders
    ''' 0 to 2.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="DownloadVersao", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true)>  _
    Public Class DownloadVersaoRequest
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public sId As String
        
        ''' <summary>
        ''' sFile is a plain String; Nothing omits the element, and an empty string sends an empty
        ''' one.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=1)>  _
        Public sFile As String
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=2)>  _
        Public iOffset As Integer
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Same field-by-field assignment pattern as the other request constructors, with Me.
        ''' needed to get past parameter shadowing.
        ''' </summary>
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
        ''' Reply bytes arrive as base64 text and are decoded into this array; as with
        ''' EnviarArquivosResult, a missing element leaves Nothing, which is different from an empty
        ''' array.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=0),  _
         System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")>  _
        Public DownloadVersaoResult() As Byte
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Keeps a reference to the given array rather than a copy; later changes to that array
        ''' show through this field.
        ''' </summary>
        Public Sub New(ByVal DownloadVersaoResult() As Byte)
            MyBase.New
            Me.DownloadVersaoResult = DownloadVersaoResult
        End Sub
    End Class
End Namespace
