' Defines three data classes that XmlSerializer writes to and reads from XML, each holding one
' flat set of values with no computation or validation. Every public property is backed by a
' private field. Its setter first stores the value and then calls RaisePropertyChanged with the
' property's name, which raises PropertyChanged to any attached listener, such as a data binding.
' XmlElement Order arguments fix the sequence of elements inside each class. The classes share no
' state and call none of each other's members. The only order the code imposes is
' write-then-notify inside each setter.
Namespace ConexaoSqlServer
''' <summary>
''' DBGRUPORECEITA carries ten values written as XML elements in positions 0 to 9. XmlType places
''' the type in a fixed XML namespace, Serializable marks it for runtime serialization, and
''' DebuggerStepThrough makes the debugger step over these accessors instead of stopping inside
''' them.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
Public Class DBGRUPORECEITA
    Inherits Object
    Implements System.ComponentModel.INotifyPropertyChanged
    
    ''' <summary>
    ''' Like every field in these classes, this holds its type's default until a setter runs: False
    ''' for Boolean, 0 for Integer and Decimal, Date.MinValue for Date and Nothing for String. No
    ''' constructor or initializer sets other starting values.
    ''' </summary>
    Private gERALOGField As Boolean
    
    ''' <summary>
    ''' String fields start as Nothing, and XmlSerializer leaves out the element of a Nothing string
    ''' when writing. Reading that XML back therefore also leaves the field as Nothing rather than
    ''' an empty string.
    ''' </summary>
    Private iPADDRField As String
    
    ''' <summary>
    ''' The key starts at 0 on a new instance, and no code here checks its uniqueness, sign or
    ''' range. Two instances can carry the same key as far as this class is concerned.
    ''' </summary>
    Private pKCODGRUPORECEITAField As Integer
    
    Private dSCGRUPORECEITAField As String
    
    Private nUMSEQUENCIAField As Integer
    
    ''' <summary>
    ''' Date is a value type, so a never-set value stays Date.MinValue and is still written to the
    ''' XML rather than left out.
    ''' </summary>
    Private dATCTRINCLUSAOField As Date
    
    Private nOMCTRACESSOField As String
    
    Private nOMCTRPROCESSOField As String
    
    ''' <summary>
    ''' CODBORDEROFUTEBOL appears in all three classes, but here it is element position 8, while
    ''' DBBORDEROSETOR and DBTAXAARBITRAGEM place it at position 3. Each class's XML layout stands
    ''' on its own.
    ''' </summary>
    Private cODBORDEROFUTEBOLField As Integer
    
    Private iNDMANDANTEField As Boolean
    
    ''' <summary>
    ''' Every element in the class carries an Order value. XmlSerializer rejects a type where only
    ''' some elements have one, so any property added here needs its own Order, for example 10, to
    ''' stay after INDMANDANTE.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
    Public Property GERALOG() As Boolean
        Get
            Return Me.gERALOGField
        End Get
        Set
            ' The field is written before the event is raised, so a PropertyChanged handler that
            ' reads GERALOG already sees the new value.
            Me.gERALOGField = value
            ' The old value is not compared with the new one. Assigning True when the field
            ' already holds True still raises the event, and a handler that assigns to this same
            ' property enters the setter again.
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
    Public Property PKCODGRUPORECEITA() As Integer
        Get
            Return Me.pKCODGRUPORECEITAField
        End Get
        Set
            Me.pKCODGRUPORECEITAField = value
            ' The literal must equal the property name exactly, because listeners such as bindings
            ' match on that string. Renaming the property without updating the literal stops its
            ' change notification without any error.
            Me.RaisePropertyChanged("PKCODGRUPORECEITA")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
    Public Property DSCGRUPORECEITA() As String
        Get
            Return Me.dSCGRUPORECEITAField
        End Get
        Set
            Me.dSCGRUPORECEITAField = value
            Me.RaisePropertyChanged("DSCGRUPORECEITA")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=4)>  _
    Public Property NUMSEQUENCIA() As Integer
        Get
            Return Me.nUMSEQUENCIAField
        End Get
        Set
            Me.nUMSEQUENCIAField = value
            Me.RaisePropertyChanged("NUMSEQUENCIA")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=5)>  _
    Public Property DATCTRINCLUSAO() As Date
        Get
            Return Me.dATCTRINCLUSAOField
        End Get
        Set
            Me.dATCTRINCLUSAOField = value
            ' Serializing an instance raises no events, because XmlSerializer reads through the
            ' getters. Deserializing assigns through the setters, so each element read raises
            ' PropertyChanged once on the new instance, though no listener can usually be attached
            ' yet.
            Me.RaisePropertyChanged("DATCTRINCLUSAO")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=6)>  _
    Public Property NOMCTRACESSO() As String
        Get
            Return Me.nOMCTRACESSOField
        End Get
        Set
            Me.nOMCTRACESSOField = value
            Me.RaisePropertyChanged("NOMCTRACESSO")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=7)>  _
    Public Property NOMCTRPROCESSO() As String
        Get
            Return Me.nOMCTRPROCESSOField
        End Get
        Set
            Me.nOMCTRPROCESSOField = value
            Me.RaisePropertyChanged("NOMCTRPROCESSO")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=8)>  _
    Public Property CODBORDEROFUTEBOL() As Integer
        Get
            Return Me.cODBORDEROFUTEBOLField
        End Get
        Set
            Me.cODBORDEROFUTEBOLField = value
            Me.RaisePropertyChanged("CODBORDEROFUTEBOL")
        End Set
    End Property
    
    ''' <summary>
    ''' INDMANDANTE is the last element, at position 9. Inserting a property before it means
    ''' renumbering its Order, which changes the element sequence other XML producers expect.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(Order:=9)>  _
    Public Property INDMANDANTE() As Boolean
        Get
            Return Me.iNDMANDANTEField
        End Get
        Set
            Me.iNDMANDANTEField = value
            Me.RaisePropertyChanged("INDMANDANTE")
        End Set
    End Property
    
    ''' <summary>
    ''' This event is the only way an instance reports changes. RaiseEvent does nothing when no
    ''' handler is attached, so setting properties on an unbound instance only updates the field.
    ''' </summary>
    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    
    ''' <summary>
    ''' Being Protected, the helper is available to derived classes for their own properties. The
    ''' event arguments carry only the name, not the old or new value, so a listener must read the
    ''' property to learn what changed.
    ''' </summary>
    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
End Class

''' <summary>
''' DBBORDEROSETOR carries fifteen values in element positions 0 to 14. It starts with the same
''' GERALOG and IPADDR pair as DBGRUPORECEITA, but it is a separate type with its own copies of the
''' event and helper, not derived from it.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
Public Class DBBORDEROSETOR
    Inherits Object
    Implements System.ComponentModel.INotifyPropertyChanged
    
    Private gERALOGField As Boolean
    
    Private iPADDRField As String
    
    ''' <summary>
    ''' The key starts at 0, and, as with DBGRUPORECEITA, no uniqueness is enforced here.
    ''' </summary>
    Private pKCODBORDEROSETORField As Integer
    
    Private cODBORDEROFUTEBOLField As Integer
    
    Private nOMSETORBORDEROField As String
    
    ''' <summary>
    ''' QTDDISPONIBILIZADO, QTDDEVOLVIDO and QTDUTILIZADO are independent Integers. No code keeps
    ''' any sum or difference between them, so a value of 5 for QTDDISPONIBILIZADO and 8 for
    ''' QTDUTILIZADO is stored as given, and negative numbers are accepted.
    ''' </summary>
    Private qTDDISPONIBILIZADOField As Integer
    
    Private qTDDEVOLVIDOField As Integer
    
    Private qTDUTILIZADOField As Integer
    
    ''' <summary>
    ''' VLRRENDA is stored, not computed. Setting QTDUTILIZADO to 10 and VLRUNITARIO to 25.50 leaves
    ''' VLRRENDA at 0 on a new instance until a caller assigns it.
    ''' </summary>
    Private vLRRENDAField As Decimal
    
    Private dATCTRINCLUSAOField As Date
    
    Private nOMCTRACESSOField As String
    
    Private nOMCTRPROCESSOField As String
    
    ''' <summary>
    ''' CODGRUPORECEITA is a plain Integer. Nothing in this class looks it up or compares it with
    ''' any DBGRUPORECEITA instance's PKCODGRUPORECEITA.
    ''' </summary>
    Private cODGRUPORECEITAField As Integer
    
    Private vLRUNITARIOField As Decimal
    
    ''' <summary>
    ''' CODSETORLOCALCOMPETICAO is the last element, at position 14, and any new property needs
    ''' Order 15 or later.
    ''' </summary>
    Private cODSETORLOCALCOMPETICAOField As Integer
    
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
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
    Public Property PKCODBORDEROSETOR() As Integer
        Get
            Return Me.pKCODBORDEROSETORField
        End Get
        Set
            Me.pKCODBORDEROSETORField = value
            Me.RaisePropertyChanged("PKCODBORDEROSETOR")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
    Public Property CODBORDEROFUTEBOL() As Integer
        Get
            Return Me.cODBORDEROFUTEBOLField
        End Get
        Set
            Me.cODBORDEROFUTEBOLField = value
            Me.RaisePropertyChanged("CODBORDEROFUTEBOL")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=4)>  _
    Public Property NOMSETORBORDERO() As String
        Get
            Return Me.nOMSETORBORDEROField
        End Get
        Set
            Me.nOMSETORBORDEROField = value
            Me.RaisePropertyChanged("NOMSETORBORDERO")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=5)>  _
    Public Property QTDDISPONIBILIZADO() As Integer
        Get
            Return Me.qTDDISPONIBILIZADOField
        End Get
        Set
            Me.qTDDISPONIBILIZADOField = value
            Me.RaisePropertyChanged("QTDDISPONIBILIZADO")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=6)>  _
    Public Property QTDDEVOLVIDO() As Integer
        Get
            Return Me.qTDDEVOLVIDOField
        End Get
        Set
            Me.qTDDEVOLVIDOField = value
            Me.RaisePropertyChanged("QTDDEVOLVIDO")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=7)>  _
    Public Property QTDUTILIZADO() As Integer
        Get
            Return Me.qTDUTILIZADOField
        End Get
        Set
            Me.qTDUTILIZADOField = value
            Me.RaisePropertyChanged("QTDUTILIZADO")
        End Set
    End Property
    
    ''' <summary>
    ''' Decimal keeps base-10 amounts exactly, so a value such as 25.50 is not reduced to a binary
    ''' approximation when held or written.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(Order:=8)>  _
    Public Property VLRRENDA() As Decimal
        Get
            Return Me.vLRRENDAField
        End Get
        Set
            Me.vLRRENDAField = value
            Me.RaisePropertyChanged("VLRRENDA")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=9)>  _
    Public Property DATCTRINCLUSAO() As Date
        Get
            Return Me.dATCTRINCLUSAOField
        End Get
        Set
            Me.dATCTRINCLUSAOField = value
            Me.RaisePropertyChanged("DATCTRINCLUSAO")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=10)>  _
    Public Property NOMCTRACESSO() As String
        Get
            Return Me.nOMCTRACESSOField
        End Get
        Set
            Me.nOMCTRACESSOField = value
            Me.RaisePropertyChanged("NOMCTRACESSO")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=11)>  _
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
    ''' Element position 12 here has no counterpart in DBGRUPORECEITA's layout. Code that reads both
    ''' classes must match on element names, not positions.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(Order:=12)>  _
    Public Property CODGRUPORECEITA() As Integer
        Get
            Return Me.cODGRUPORECEITAField
        End Get
        Set
            Me.cODGRUPORECEITAField = value
            Me.RaisePropertyChanged("CODGRUPORECEITA")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=13)>  _
    Public Property VLRUNITARIO() As Decimal
        Get
            Return Me.vLRUNITARIOField
        End Get
        Set
            Me.vLRUNITARIOField = value
            Me.RaisePropertyChanged("VLRUNITARIO")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=14)>  _
    Public Property CODSETORLOCALCOMPETICAO() As Integer
        Get
            Return Me.cODSETORLOCALCOMPETICAOField
        End Get
        Set
            Me.cODSETORLOCALCOMPETICAOField = value
            Me.RaisePropertyChanged("CODSETORLOCALCOMPETICAO")
        End Set
    End Property
    
    ''' <summary>
    ''' Each class has its own event. A listener attached to a DBBORDEROSETOR hears nothing when a
    ''' DBGRUPORECEITA changes, even when both carry the same CODBORDEROFUTEBOL.
    ''' </summary>
    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    
    ''' <summary>
    ''' Same set-then-notify helper as the other classes. It raises the event once per setter call,
    ''' so assigning fifteen properties in turn raises fifteen separate events.
    ''' </summary>
    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
End Class

''' <summary>
''' DBTAXAARBITRAGEM carries thirty-seven values in element positions 0 to 36. Unlike the other two
''' classes it has no GERALOG or IPADDR, so its first element is PKCODTAXAARBITRAGEM.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
Public Class DBTAXAARBITRAGEM
    Inherits Object
    Implements System.ComponentModel.INotifyPropertyChanged
    
    Private pKCODTAXAARBITRAGEMField As Integer
    
    Private cODOFICIALField As Integer
    
    ''' <summary>
    ''' VLRTAXABRUTA and VLRTAXABRUTAMANUAL are separate fields, and neither setter touches the
    ''' other. Which one applies in a given case is decided outside this class.
    ''' </summary>
    Private vLRTAXABRUTAField As Decimal
    
    Private cODBORDEROFUTEBOLField As Integer
    
    Private vLRDIARIAField As Decimal
    
    Private vLRTRANSPORTEField As Decimal
    
    ''' <summary>
    ''' Each value and its COMPROVANTE counterpart are stored independently. Setting VLRDIARIA to
    ''' 100 leaves VLRDIARIACOMPROVANTE unchanged.
    ''' </summary>
    Private vLRDIARIACOMPROVANTEField As Decimal
    
    Private vLRTRANSPORTECOMPROVANTEField As Decimal
    
    Private dATCTRINCLUSAOField As Date
    
    ''' <summary>
    ''' QTDQUILOMETRAGEM is an Integer, so whole units only; a fractional distance must be rounded
    ''' by the caller before assignment.
    ''' </summary>
    Private qTDQUILOMETRAGEMField As Integer
    
    Private vLRDEDUCAODEPENDENTEField As Decimal
    
    Private nOMCTRACESSOField As String
    
    Private vLRINSSField As Decimal
    
    Private nOMCTRPROCESSOField As String
    
    Private cODTIPOTRANSPORTEField As Integer
    
    ''' <summary>
    ''' The fields from VLRBASEIR to VLRIR are each stored as given. No setter derives one from
    ''' another, so changing VLRBASEIR leaves VLRCALCULOIR, VLRRETENCAOIR and VLRIR with their
    ''' previous values.
    ''' </summary>
    Private vLRBASEIRField As Decimal
    
    ''' <summary>
    ''' Rate fields hold whatever Decimal is assigned. The class does not fix whether fifteen
    ''' percent is held as 15 or 0.15, so everything that reads or writes this XML must use the same
    ''' scale.
    ''' </summary>
    Private pCLALIQUOTAIRField As Decimal
    
    Private vLRCALCULOIRField As Decimal
    
    Private vLRDEDUCAOFAIXAIRField As Decimal
    
    Private vLRRETENCAOIRField As Decimal
    
    Private vLRIRField As Decimal
    
    Private vLRISSField As Decimal
    
    ''' <summary>
    ''' NUMMES and NUMANO are unchecked Integers: a month of 0 or 13 is stored and serialized
    ''' without error. They are not tied to DATJOGOTAXA or DATCTRINCLUSAO in any way.
    ''' </summary>
    Private nUMMESField As Integer
    
    Private nUMANOField As Integer
    
    Private vLRINSSDECLARADOField As Decimal
    
    Private dSCOBSERVACAOTRANSPORTEField As String
    
    Private vLRTAXABRUTAMANUALField As Decimal
    
    Private dSCSERVICOField As String
    
    ''' <summary>
    ''' INDRPA and INDISSRPA are plain flags. CODLOCALIDADERPA, CODSERVICORPA and CODJOGORPA are
    ''' stored and serialized whether these flags are True or False.
    ''' </summary>
    Private iNDRPAField As Boolean
    
    Private cODLOCALIDADERPAField As Integer
    
    Private iNDISSRPAField As Boolean
    
    Private cODSERVICORPAField As Integer
    
    Private vLRCONTRIBUICAOField As Decimal
    
    Private cODJOGORPAField As Integer
    
    ''' <summary>
    ''' A never-set DATJOGOTAXA stays Date.MinValue and is written to the XML like any other date.
    ''' </summary>
    Private dATJOGOTAXAField As Date
    
    Private pCLALIQUOTAISSField As Decimal
    
    Private dSCTIPOJOGOField As String
    
    ''' <summary>
    ''' PKCODTAXAARBITRAGEM takes element position 0 here, where the other two classes put their key
    ''' at position 2 after GERALOG and IPADDR.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
    Public Property PKCODTAXAARBITRAGEM() As Integer
        Get
            Return Me.pKCODTAXAARBITRAGEMField
        End Get
        Set
            Me.pKCODTAXAARBITRAGEMField = value
            Me.RaisePropertyChanged("PKCODTAXAARBITRAGEM")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
    Public Property CODOFICIAL() As Integer
        Get
            Return Me.cODOFICIALField
        End Get
        Set
            Me.cODOFICIALField = value
            Me.RaisePropertyChanged("CODOFICIAL")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
    Public Property VLRTAXABRUTA() As Decimal
        Get
            Return Me.vLRTAXABRUTAField
        End Get
        Set
            Me.vLRTAXABRUTAField = value
            Me.RaisePropertyChanged("VLRTAXABRUTA")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
    Public Property CODBORDEROFUTEBOL() As Integer
        Get
            Return Me.cODBORDEROFUTEBOLField
        End Get
        Set
            Me.cODBORDEROFUTEBOLField = value
            Me.RaisePropertyChanged("CODBORDEROFUTEBOL")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=4)>  _
    Public Property VLRDIARIA() As Decimal
        Get
            Return Me.vLRDIARIAField
        End Get
        Set
            Me.vLRDIARIAField = value
            Me.RaisePropertyChanged("VLRDIARIA")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=5)>  _
    Public Property VLRTRANSPORTE() As Decimal
        Get
            Return Me.vLRTRANSPORTEField
        End Get
        Set
            Me.vLRTRANSPORTEField = value
            Me.RaisePropertyChanged("VLRTRANSPORTE")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=6)>  _
    Public Property VLRDIARIACOMPROVANTE() As Decimal
        Get
            Return Me.vLRDIARIACOMPROVANTEField
        End Get
        Set
            Me.vLRDIARIACOMPROVANTEField = value
            Me.RaisePropertyChanged("VLRDIARIACOMPROVANTE")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=7)>  _
    Public Property VLRTRANSPORTECOMPROVANTE() As Decimal
        Get
            Return Me.vLRTRANSPORTECOMPROVANTEField
        End Get
        Set
            Me.vLRTRANSPORTECOMPROVANTEField = value
            Me.RaisePropertyChanged("VLRTRANSPORTECOMPROVANTE")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=8)>  _
    Public Property DATCTRINCLUSAO() As Date
        Get
            Return Me.dATCTRINCLUSAOField
        End Get
        Set
            Me.dATCTRINCLUSAOField = value
            Me.RaisePropertyChanged("DATCTRINCLUSAO")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=9)>  _
    Public Property QTDQUILOMETRAGEM() As Integer
        Get
            Return Me.qTDQUILOMETRAGEMField
        End Get
        Set
            Me.qTDQUILOMETRAGEMField = value
            Me.RaisePropertyChanged("QTDQUILOMETRAGEM")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=10)>  _
    Public Property VLRDEDUCAODEPENDENTE() As Decimal
        Get
            Return Me.vLRDEDUCAODEPENDENTEField
        End Get
        Set
            Me.vLRDEDUCAODEPENDENTEField = value
            Me.RaisePropertyChanged("VLRDEDUCAODEPENDENTE")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=11)>  _
    Public Property NOMCTRACESSO() As String
        Get
            Return Me.nOMCTRACESSOField
        End Get
        Set
            Me.nOMCTRACESSOField = value
            Me.RaisePropertyChanged("NOMCTRACESSO")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=12)>  _
    Public Property VLRINSS() As Decimal
        Get
            Return Me.vLRINSSField
        End Get
        Set
            Me.vLRINSSField = value
            Me.RaisePropertyChanged("VLRINSS")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=13)>  _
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
    ''' CODTIPOTRANSPORTE is stored as a bare Integer. Any meaning of its values lies outside this
    ''' class, and DSCOBSERVACAOTRANSPORTE is not filled from it.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(Order:=14)>  _
    Public Property CODTIPOTRANSPORTE() As Integer
        Get
            Return Me.cODTIPOTRANSPORTEField
        End Get
        Set
            Me.cODTIPOTRANSPORTEField = value
            Me.RaisePropertyChanged("CODTIPOTRANSPORTE")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=15)>  _
    Public Property VLRBASEIR() As Decimal
        Get
            Return Me.vLRBASEIRField
        End Get
        Set
            Me.vLRBASEIRField = value
            Me.RaisePropertyChanged("VLRBASEIR")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=16)>  _
    Public Property PCLALIQUOTAIR() As Decimal
        Get
            Return Me.pCLALIQUOTAIRField
        End Get
        Set
            Me.pCLALIQUOTAIRField = value
            Me.RaisePropertyChanged("PCLALIQUOTAIR")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=17)>  _
    Public Property VLRCALCULOIR() As Decimal
        Get
            Return Me.vLRCALCULOIRField
        End Get
        Set
            Me.vLRCALCULOIRField = value
            Me.RaisePropertyChanged("VLRCALCULOIR")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=18)>  _
    Public Property VLRDEDUCAOFAIXAIR() As Decimal
        Get
            Return Me.vLRDEDUCAOFAIXAIRField
        End Get
        Set
            Me.vLRDEDUCAOFAIXAIRField = value
            Me.RaisePropertyChanged("VLRDEDUCAOFAIXAIR")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=19)>  _
    Public Property VLRRETENCAOIR() As Decimal
        Get
            Return Me.vLRRETENCAOIRField
        End Get
        Set
            Me.vLRRETENCAOIRField = value
            Me.RaisePropertyChanged("VLRRETENCAOIR")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=20)>  _
    Public Property VLRIR() As Decimal
        Get
            Return Me.vLRIRField
        End Get
        Set
            Me.vLRIRField = value
            Me.RaisePropertyChanged("VLRIR")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=21)>  _
    Public Property VLRISS() As Decimal
        Get
            Return Me.vLRISSField
        End Get
        Set
            Me.vLRISSField = value
            Me.RaisePropertyChanged("VLRISS")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=22)>  _
    Public Property NUMMES() As Integer
        Get
            Return Me.nUMMESField
        End Get
        Set
            Me.nUMMESField = value
            Me.RaisePropertyChanged("NUMMES")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=23)>  _
    Public Property NUMANO() As Integer
        Get
            Return Me.nUMANOField
        End Get
        Set
            Me.nUMANOField = value
            Me.RaisePropertyChanged("NUMANO")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=24)>  _
    Public Property VLRINSSDECLARADO() As Decimal
        Get
            Return Me.vLRINSSDECLARADOField
        End Get
        Set
            Me.vLRINSSDECLARADOField = value
            Me.RaisePropertyChanged("VLRINSSDECLARADO")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=25)>  _
    Public Property DSCOBSERVACAOTRANSPORTE() As String
        Get
            Return Me.dSCOBSERVACAOTRANSPORTEField
        End Get
        Set
            Me.dSCOBSERVACAOTRANSPORTEField = value
            Me.RaisePropertyChanged("DSCOBSERVACAOTRANSPORTE")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=26)>  _
    Public Property VLRTAXABRUTAMANUAL() As Decimal
        Get
            Return Me.vLRTAXABRUTAMANUALField
        End Get
        Set
            Me.vLRTAXABRUTAMANUALField = value
            Me.RaisePropertyChanged("VLRTAXABRUTAMANUAL")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=27)>  _
    Public Property DSCSERVICO() As String
        Get
            Return Me.dSCSERVICOField
        End Get
        Set
            Me.dSCSERVICOField = value
            Me.RaisePropertyChanged("DSCSERVICO")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=28)>  _
    Public Property INDRPA() As Boolean
        Get
            Return Me.iNDRPAField
        End Get
        Set
            Me.iNDRPAField = value
            Me.RaisePropertyChanged("INDRPA")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=29)>  _
    Public Property CODLOCALIDADERPA() As Integer
        Get
            Return Me.cODLOCALIDADERPAField
        End Get
        Set
            Me.cODLOCALIDADERPAField = value
            Me.RaisePropertyChanged("CODLOCALIDADERPA")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=30)>  _
    Public Property INDISSRPA() As Boolean
        Get
            Return Me.iNDISSRPAField
        End Get
        Set
            Me.iNDISSRPAField = value
            Me.RaisePropertyChanged("INDISSRPA")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=31)>  _
    Public Property CODSERVICORPA() As Integer
        Get
            Return Me.cODSERVICORPAField
        End Get
        Set
            Me.cODSERVICORPAField = value
            Me.RaisePropertyChanged("CODSERVICORPA")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=32)>  _
    Public Property VLRCONTRIBUICAO() As Decimal
        Get
            Return Me.vLRCONTRIBUICAOField
        End Get
        Set
            Me.vLRCONTRIBUICAOField = value
            Me.RaisePropertyChanged("VLRCONTRIBUICAO")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=33)>  _
    Public Property CODJOGORPA() As Integer
        Get
            Return Me.cODJOGORPAField
        End Get
        Set
            Me.cODJOGORPAField = value
            Me.RaisePropertyChanged("CODJOGORPA")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=34)>  _
    Public Property DATJOGOTAXA() As Date
        Get
            Return Me.dATJOGOTAXAField
        End Get
        Set
            Me.dATJOGOTAXAField = value
            Me.RaisePropertyChanged("DATJOGOTAXA")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=35)>  _
    Public Property PCLALIQUOTAISS() As Decimal
        Get
            Return Me.pCLALIQUOTAISSField
        End Get
        Set
            Me.pCLALIQUOTAISSField = value
            Me.RaisePropertyChanged("PCLALIQUOTAISS")
        End Set
    End Property
    
    ''' <summary>
    ''' DSCTIPOJOGO is the last element, at position 36. A new property should take Order 37 so that
    ''' existing element positions stay unchanged.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(Order:=36)>  _
    Public Property DSCTIPOJOGO() As String
        Get
            Return Me.dSCTIPOJOGOField
        End Get
        Set
            Me.dSCTIPOJOGOField = value
            Me.RaisePropertyChanged("DSCTIPOJOGO")
        End Set
    End Property
    
    ''' <summary>
    ''' Listeners attached here receive one notification per assignment for each of the thirty-seven
    ''' properties, with no batching of several changes into one event.
    ''' </summary>
    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    
    ''' <summary>
    ''' Each call passes Me as sender, so a handler shared by several instances can tell which one
    ''' changed by checking the sender argument.
    ''' </summary>
    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
End Class
End Namespace
