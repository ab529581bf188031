' Defines five record classes that carry data to and from XML through XmlSerializer. Each class
' keeps its values in private fields and exposes them through public properties. Every setter
' stores the value and then raises PropertyChanged. The XmlElementAttribute Order values fix the
' sequence of the elements written for each record, and the XmlTypeAttribute puts every class in
' the same XML namespace, so these shapes must stay in step with the XML exchanged through them.
' The classes share no state and do not reference one another, and each instance notifies only its
' own listeners.
Option Strict On
Option Explicit On


Namespace wsConexaoCYRERO
    
    ''' <summary>
    ''' Serializable lets the runtime serialize an instance's private fields, and
    ''' DebuggerStepThrough makes the debugger step over these members rather than into them. The
    ''' XmlType namespace is part of the qualified name the serializer matches, so changing it stops
    ''' existing XML from mapping onto this class. Option Strict above means assigning, for example,
    ''' a Decimal to one of the Integer properties needs an explicit conversion.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class DBSOMAIMPRESSAOGRUPORECEITA
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Value-type fields like this Integer start at 0. No class here has a matching Specified
        ''' member or ShouldSerialize method, so XmlSerializer always writes such elements, and a
        ''' record left unset still sends 0 instead of omitting the element.
        ''' </summary>
        Private pKCODSOMAIMPRESSAOGRUPORECEITAField As Integer
        
        Private cODGRUPOREFERENCIAField As Integer
        
        Private cODGRUPOSOMAField As Integer
        
        ''' <summary>
        ''' A Date that is never assigned holds Date.MinValue and is still serialized, as
        ''' 0001-01-01T00:00:00, so a reader cannot tell an unset date from that value.
        ''' </summary>
        Private dATCTRINCLUSAOField As Date
        
        ''' <summary>
        ''' String fields start as Nothing, and XmlSerializer leaves out the element entirely in
        ''' that case. An empty string is written as an empty element, and that element reads back
        ''' as an empty string, not Nothing.
        ''' </summary>
        Private nOMCTRACESSOField As String
        
        Private nOMCTRPROCESSOField As String
        
        ''' <summary>
        ''' Once any member carries an Order, every serialized member of the class must carry one,
        ''' or the serializer refuses the type. Here they run 0 to 5 and elements are written in
        ''' that ascending order, so a new property needs an Order that keeps the sequence the other
        ''' side expects.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property PKCODSOMAIMPRESSAOGRUPORECEITA() As Integer
            Get
                Return Me.pKCODSOMAIMPRESSAOGRUPORECEITAField
            End Get
            Set
                ' The field is assigned before the event is raised, so a handler that reads the
                ' property back sees the new value. There is no equality check, so assigning the
                ' same value again still raises the event.
                Me.pKCODSOMAIMPRESSAOGRUPORECEITAField = value
                ' The literal must match the property name exactly, because binding code compares
                ' it with the property it watches. Renaming the property without updating this
                ' string silently stops change notices for it.
                Me.RaisePropertyChanged("PKCODSOMAIMPRESSAOGRUPORECEITA")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property CODGRUPOREFERENCIA() As Integer
            Get
                Return Me.cODGRUPOREFERENCIAField
            End Get
            Set
                Me.cODGRUPOREFERENCIAField = value
                Me.RaisePropertyChanged("CODGRUPOREFERENCIA")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
        Public Property CODGRUPOSOMA() As Integer
            Get
                Return Me.cODGRUPOSOMAField
            End Get
            Set
                Me.cODGRUPOSOMAField = value
                Me.RaisePropertyChanged("CODGRUPOSOMA")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
        Public Property DATCTRINCLUSAO() As Date
            Get
                Return Me.dATCTRINCLUSAOField
            End Get
            Set
                Me.dATCTRINCLUSAOField = value
                Me.RaisePropertyChanged("DATCTRINCLUSAO")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=4)>  _
        Public Property NOMCTRACESSO() As String
            Get
                Return Me.nOMCTRACESSOField
            End Get
            Set
                Me.nOMCTRACESSOField = value
                Me.RaisePropertyChanged("NOMCTRACESSO")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=5)>  _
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
        ''' Implementing INotifyPropertyChanged through this event lets data-binding code subscribe
        ''' to change notices without knowing the concrete class.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Protected lets a derived class raise notices for properties it adds. When no handler is
        ''' attached, RaiseEvent does nothing, so setting properties on an unobserved instance only
        ''' stores values.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' Me is passed as the sender, so one handler shared by several records can tell which
            ' instance changed.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Ten members are serialized, at Order 0 to 9. Unlike the previous class, the first element
    ''' written is the Boolean GERALOG, followed by the String IPADDR, and the Integer
    ''' PKCODITEMTRANSPORTE comes third.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class DBITEMTRANSPORTE
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Boolean fields default to False and are written as true or false. When reading, the
        ''' xs:boolean forms 1 and 0 are also accepted.
        ''' </summary>
        Private gERALOGField As Boolean
        
        ''' <summary>
        ''' Kept as plain text with no format check, so whatever string is assigned is serialized
        ''' unchanged.
        ''' </summary>
        Private iPADDRField As String
        
        Private pKCODITEMTRANSPORTEField As Integer
        
        Private cODTIPOTRANSPORTEField As Integer
        
        ''' <summary>
        ''' Decimal holds amounts exactly in base ten, so 0.10 plus 0.20 stays 0.30 instead of the
        ''' binary approximation a Double would give. It also keeps its scale, so 12.50 is written
        ''' as 12.50.
        ''' </summary>
        Private vLRTRANSPORTEField As Decimal
        
        ''' <summary>
        ''' An Integer spans -2147483648 to 2147483647. A larger number in incoming XML makes
        ''' deserialization fail rather than wrap around.
        ''' </summary>
        Private qTDQUILOMETRAGEMField As Integer
        
        Private dATCTRINCLUSAOField As Date
        
        Private nOMCTRACESSOField As String
        
        Private nOMCTRPROCESSOField As String
        
        ''' <summary>
        ''' CODTAXAARBITRAGEM is last here (Order 9) but second in DBDECLARACAOINSS (Order 1), so
        ''' the same name sits at a different position in each class's element sequence.
        ''' </summary>
        Private cODTAXAARBITRAGEMField As Integer
        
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
        Public Property PKCODITEMTRANSPORTE() As Integer
            Get
                Return Me.pKCODITEMTRANSPORTEField
            End Get
            Set
                Me.pKCODITEMTRANSPORTEField = value
                Me.RaisePropertyChanged("PKCODITEMTRANSPORTE")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
        Public Property CODTIPOTRANSPORTE() As Integer
            Get
                Return Me.cODTIPOTRANSPORTEField
            End Get
            Set
                Me.cODTIPOTRANSPORTEField = value
                Me.RaisePropertyChanged("CODTIPOTRANSPORTE")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=4)>  _
        Public Property VLRTRANSPORTE() As Decimal
            Get
                Return Me.vLRTRANSPORTEField
            End Get
            Set
                ' No rounding or scale is applied on assignment, so a value such as 10.005 is
                ' stored and written with all its digits.
                Me.vLRTRANSPORTEField = value
                Me.RaisePropertyChanged("VLRTRANSPORTE")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=5)>  _
        Public Property QTDQUILOMETRAGEM() As Integer
            Get
                Return Me.qTDQUILOMETRAGEMField
            End Get
            Set
                Me.qTDQUILOMETRAGEMField = value
                Me.RaisePropertyChanged("QTDQUILOMETRAGEM")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=6)>  _
        Public Property DATCTRINCLUSAO() As Date
            Get
                Return Me.dATCTRINCLUSAOField
            End Get
            Set
                ' Any time of day is kept along with the date. The written form depends on the
                ' value's Kind: Utc gets a trailing Z, Local gets the machine's offset, and
                ' Unspecified gets no zone. The same field can therefore be read differently
                ' depending on how the value was created.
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
        Public Property CODTAXAARBITRAGEM() As Integer
            Get
                Return Me.cODTAXAARBITRAGEMField
            End Get
            Set
                Me.cODTAXAARBITRAGEMField = value
                Me.RaisePropertyChanged("CODTAXAARBITRAGEM")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Each class declares its own event and helper and inherits only from Object. A change to
        ''' how notices are raised therefore has to be repeated in all five classes.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Nine members are serialized, at Order 0 to 8, with two Decimal amounts and a String placed
    ''' next to each other at Orders 2 to 4.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class DBDECLARACAOINSS
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        Private pKCODDECLARACAOINSSField As Integer
        
        Private cODTAXAARBITRAGEMField As Integer
        
        ''' <summary>
        ''' The two Decimal amounts are independent fields. Nothing in this class derives one from
        ''' the other or limits their range, so any Decimal, negative included, is stored and sent
        ''' as given.
        ''' </summary>
        Private vLRCONTRIBUICAOField As Decimal
        
        Private vLRSALARIOField As Decimal
        
        ''' <summary>
        ''' Stored as a String rather than a number, so leading zeros survive serialization. For
        ''' example, 00123 is written as 00123, whereas an Integer would keep only 123.
        ''' </summary>
        Private cODCNPJCPFField As String
        
        Private dATCTRINCLUSAOField As Date
        
        Private nOMCTRACESSOField As String
        
        Private nOMCTRPROCESSOField As String
        
        ''' <summary>
        ''' This Boolean is serialized last (Order 8), after the Date and the two String fields,
        ''' unlike the flags DBITEMTRANSPORTE and DBBORDERODESPESA place first.
        ''' </summary>
        Private iNDCONTRIBUICAOField As Boolean
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property PKCODDECLARACAOINSS() As Integer
            Get
                Return Me.pKCODDECLARACAOINSSField
            End Get
            Set
                Me.pKCODDECLARACAOINSSField = value
                Me.RaisePropertyChanged("PKCODDECLARACAOINSS")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property CODTAXAARBITRAGEM() As Integer
            Get
                Return Me.cODTAXAARBITRAGEMField
            End Get
            Set
                Me.cODTAXAARBITRAGEMField = value
                Me.RaisePropertyChanged("CODTAXAARBITRAGEM")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
        Public Property VLRCONTRIBUICAO() As Decimal
            Get
                Return Me.vLRCONTRIBUICAOField
            End Get
            Set
                Me.vLRCONTRIBUICAOField = value
                Me.RaisePropertyChanged("VLRCONTRIBUICAO")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
        Public Property VLRSALARIO() As Decimal
            Get
                Return Me.vLRSALARIOField
            End Get
            Set
                Me.vLRSALARIOField = value
                Me.RaisePropertyChanged("VLRSALARIO")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=4)>  _
        Public Property CODCNPJCPF() As String
            Get
                Return Me.cODCNPJCPFField
            End Get
            Set
                Me.cODCNPJCPFField = value
                Me.RaisePropertyChanged("CODCNPJCPF")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=5)>  _
        Public Property DATCTRINCLUSAO() As Date
            Get
                Return Me.dATCTRINCLUSAOField
            End Get
            Set
                Me.dATCTRINCLUSAOField = value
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
        Public Property INDCONTRIBUICAO() As Boolean
            Get
                Return Me.iNDCONTRIBUICAOField
            End Get
            Set
                Me.iNDCONTRIBUICAOField = value
                Me.RaisePropertyChanged("INDCONTRIBUICAO")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Thirteen members are serialized, at Order 0 to 12. Three of them are Decimal amounts and
    ''' three are Boolean flags, the most flags of the five classes.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class DBRODAPEBORDERO
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        Private pKCODRODAPEBORDEROField As Integer
        
        Private dSCLANCAMENTOField As String
        
        Private vLRLANCAMENTOField As Decimal
        
        ''' <summary>
        ''' The three Decimal amounts are stored separately, and no total or balance is computed
        ''' here. Any sum has to be worked out by the code that reads the record.
        ''' </summary>
        Private vLRPARCELAINSSField As Decimal
        
        Private vLROUTROLANCAMENTOField As Decimal
        
        Private dATCTRINCLUSAOField As Date
        
        Private nOMCTRACESSOField As String
        
        Private nOMCTRPROCESSOField As String
        
        ''' <summary>
        ''' CODBORDEROFUTEBOL also appears in DBBORDERODESPESA, at Order 4 there and Order 8 here.
        ''' It is a plain Integer in both, and neither class checks that the value refers to an
        ''' existing record.
        ''' </summary>
        Private cODBORDEROFUTEBOLField As Integer
        
        Private iNDMANDANTEField As Boolean
        
        ''' <summary>
        ''' Each Boolean flag is independent. Setting one neither clears nor changes another, so any
        ''' combination, such as INDCREDITO and INDCHEQUE both True, is stored as given.
        ''' </summary>
        Private iNDCREDITOField As Boolean
        
        ''' <summary>
        ''' NUMORDEM is only stored; this class neither assigns it nor keeps it unique. Its element
        ''' position (Order 11) is unrelated to the value it holds.
        ''' </summary>
        Private nUMORDEMField As Integer
        
        Private iNDCHEQUEField As Boolean
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property PKCODRODAPEBORDERO() As Integer
            Get
                Return Me.pKCODRODAPEBORDEROField
            End Get
            Set
                Me.pKCODRODAPEBORDEROField = value
                Me.RaisePropertyChanged("PKCODRODAPEBORDERO")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property DSCLANCAMENTO() As String
            Get
                Return Me.dSCLANCAMENTOField
            End Get
            Set
                Me.dSCLANCAMENTOField = value
                Me.RaisePropertyChanged("DSCLANCAMENTO")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
        Public Property VLRLANCAMENTO() As Decimal
            Get
                Return Me.vLRLANCAMENTOField
            End Get
            Set
                Me.vLRLANCAMENTOField = value
                Me.RaisePropertyChanged("VLRLANCAMENTO")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
        Public Property VLRPARCELAINSS() As Decimal
            Get
                Return Me.vLRPARCELAINSSField
            End Get
            Set
                Me.vLRPARCELAINSSField = value
                Me.RaisePropertyChanged("VLRPARCELAINSS")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=4)>  _
        Public Property VLROUTROLANCAMENTO() As Decimal
            Get
                Return Me.vLROUTROLANCAMENTOField
            End Get
            Set
                Me.vLROUTROLANCAMENTOField = value
                Me.RaisePropertyChanged("VLROUTROLANCAMENTO")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=5)>  _
        Public Property DATCTRINCLUSAO() As Date
            Get
                Return Me.dATCTRINCLUSAOField
            End Get
            Set
                Me.dATCTRINCLUSAOField = value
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
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=10)>  _
        Public Property INDCREDITO() As Boolean
            Get
                Return Me.iNDCREDITOField
            End Get
            Set
                Me.iNDCREDITOField = value
                Me.RaisePropertyChanged("INDCREDITO")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=11)>  _
        Public Property NUMORDEM() As Integer
            Get
                Return Me.nUMORDEMField
            End Get
            Set
                Me.nUMORDEMField = value
                Me.RaisePropertyChanged("NUMORDEM")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=12)>  _
        Public Property INDCHEQUE() As Boolean
            Get
                Return Me.iNDCHEQUEField
            End Get
            Set
                Me.iNDCHEQUEField = value
                Me.RaisePropertyChanged("INDCHEQUE")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Fourteen members are serialized, at Order 0 to 13, the longest sequence of the five classes.
    ''' Like DBITEMTRANSPORTE, it begins with GERALOG and IPADDR.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class DBBORDERODESPESA
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        Private gERALOGField As Boolean
        
        Private iPADDRField As String
        
        Private pKCODBORDERODESPESAField As Integer
        
        Private cODTIPODESPESABORDEROField As Integer
        
        Private cODBORDEROFUTEBOLField As Integer
        
        Private vLRDESPESAField As Decimal
        
        Private dATCTRINCLUSAOField As Date
        
        Private nOMCTRACESSOField As String
        
        Private nOMCTRPROCESSOField As String
        
        ''' <summary>
        ''' Free text with no length or format limit applied here.
        ''' </summary>
        Private sGLSESSAOField As String
        
        ''' <summary>
        ''' VLRPAGO, VLRDESPESA and INDTOTALPAGO are set separately, and nothing here compares them.
        ''' A record can therefore carry INDTOTALPAGO True alongside any VLRPAGO, and keeping them
        ''' consistent is up to the caller.
        ''' </summary>
        Private vLRPAGOField As Decimal
        
        Private iNDTOTALPAGOField As Boolean
        
        ''' <summary>
        ''' Like CODCNPJCPF, this is a String, so leading zeros and non-digit characters are kept
        ''' exactly. Leaving it as Nothing omits the element.
        ''' </summary>
        Private nUMNOTAFISCALField As String
        
        Private nUMORDEMField As Integer
        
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
        Public Property PKCODBORDERODESPESA() As Integer
            Get
                Return Me.pKCODBORDERODESPESAField
            End Get
            Set
                Me.pKCODBORDERODESPESAField = value
                Me.RaisePropertyChanged("PKCODBORDERODESPESA")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
        Public Property CODTIPODESPESABORDERO() As Integer
            Get
                Return Me.cODTIPODESPESABORDEROField
            End Get
            Set
                Me.cODTIPODESPESABORDEROField = value
                Me.RaisePropertyChanged("CODTIPODESPESABORDERO")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=4)>  _
        Public Property CODBORDEROFUTEBOL() As Integer
            Get
                Return Me.cODBORDEROFUTEBOLField
            End Get
            Set
                Me.cODBORDEROFUTEBOLField = value
                Me.RaisePropertyChanged("CODBORDEROFUTEBOL")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=5)>  _
        Public Property VLRDESPESA() As Decimal
            Get
                Return Me.vLRDESPESAField
            End Get
            Set
                Me.vLRDESPESAField = value
                Me.RaisePropertyChanged("VLRDESPESA")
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
        Public Property SGLSESSAO() As String
            Get
                Return Me.sGLSESSAOField
            End Get
            Set
                Me.sGLSESSAOField = value
                Me.RaisePropertyChanged("SGLSESSAO")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=10)>  _
        Public Property VLRPAGO() As Decimal
            Get
                Return Me.vLRPAGOField
            End Get
            Set
                Me.vLRPAGOField = value
                Me.RaisePropertyChanged("VLRPAGO")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=11)>  _
        Public Property INDTOTALPAGO() As Boolean
            Get
                Return Me.iNDTOTALPAGOField
            End Get
            Set
                Me.iNDTOTALPAGOField = value
                Me.RaisePropertyChanged("INDTOTALPAGO")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=12)>  _
        Public Property NUMNOTAFISCAL() As String
            Get
                Return Me.nUMNOTAFISCALField
            End Get
            Set
                Me.nUMNOTAFISCALField = value
                Me.RaisePropertyChanged("NUMNOTAFISCAL")
            End Set
        End Property
        
        ''' <summary>
        ''' This NUMORDEM is a separate field from the one in DBRODAPEBORDERO, and it sits at Order
        ''' 13 here rather than 11. A value set on one record type is not carried to the other.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=13)>  _
        Public Property NUMORDEM() As Integer
            Get
                Return Me.nUMORDEMField
            End Get
            Set
                Me.nUMORDEMField = value
                Me.RaisePropertyChanged("NUMORDEM")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' As in the other classes, this raises the notice synchronously on the thread that ran
            ' the setter. A handler that updates a user interface must therefore be on that
            ' interface's thread, or marshal to it.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
End Namespace
