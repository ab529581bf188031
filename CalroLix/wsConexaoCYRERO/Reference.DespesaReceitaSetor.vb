' Holds three XML-serializable record types in the tempuri.org namespace. Each is a flat set of
' private fields exposed through public properties, and their XmlElement Order values fix the
' element sequence an XmlSerializer writes. Every setter does the same two steps: it stores the
' new value in its backing field, then calls RaisePropertyChanged with the property's name, which
' raises the INotifyPropertyChanged event to any subscribers. The classes share no state and never
' call each other; any link between them exists only through equal integer values in fields such
' as CODBORDEROFUTEBOL and CODGRUPORECEITA, which nothing here checks. Option Strict Off allows
' implicit narrowing conversions and late binding in this file, while Option Explicit On still
' requires every variable to be declared.
Option Strict Off
Option Explicit On

Imports System.ComponentModel
Imports System.Xml.Serialization

Namespace wsConexaoCYRERO
    
    <Serializable(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class DBTIPODESPESABORDERO
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Until a setter runs, each field holds its type's default: False for Boolean, 0 for
        ''' Integer, Nothing for String and the minimum Date value for Date. No setter in this class
        ''' validates or rejects any value.
        ''' </summary>
        Private gERALOGField As Boolean
        
        ''' <summary>
        ''' A String field left as Nothing is omitted from the serialized XML. Value-type fields
        ''' such as gERALOGField are always written, even when they still hold their defaults.
        ''' </summary>
        Private iPADDRField As String
        
        ''' <summary>
        ''' A key of 0 cannot be told apart from a key that was never assigned, because 0 is also
        ''' the Integer default.
        ''' </summary>
        Private pKCODTIPODESPESABORDEROField As Integer
        
        Private dSCTIPODESPESAField As String
        
        ''' <summary>
        ''' The value is kept exactly as assigned, including its time of day, and XmlSerializer
        ''' writes it as an xs:dateTime element.
        ''' </summary>
        Private dATCTRINCLUSAOField As Date
        
        Private cODFEDERACAOField As Integer
        
        Private iNDVALORFIXOField As Boolean
        
        Private nOMCTRACESSOField As String
        
        Private nOMCTRPROCESSOField As String
        
        Private sGLSESSAOField As String
        
        Private iNDFEDERACAOField As Boolean
        
        Private iNDMANDANTEField As Boolean
        
        Private iNDVALORTOTALPAGOField As Boolean
        
        Private dSCIMPOSTORETIDOField As String
        
        Private iNDNOTAFISCALField As Boolean
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property GERALOG() As Boolean
            Get
                ' Getters only read the backing field and raise nothing. A PropertyChanged handler
                ' that reads a property back therefore sees the value the setter has just stored.
                Return Me.gERALOGField
            End Get
            Set
                ' The store comes before the notification, so a handler that reads GERALOG from
                ' the sender sees the new value. Swapping the two lines would hand listeners the
                ' old value.
                Me.gERALOGField = value
                ' The event is raised on every assignment, even when the value does not change, so
                ' setting GERALOG to False twice notifies twice. The literal must match the
                ' property name exactly, because listeners compare PropertyName against it;
                ' renaming the property without updating this string silently stops its
                ' notifications.
                Me.RaisePropertyChanged("GERALOG")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property IPADDR() As String
            Get
                Return Me.iPADDRField
            End Get
            Set
                ' Strings are stored as given, with no trimming or format check. Assigning Nothing
                ' stores Nothing and still raises the event.
                Me.iPADDRField = value
                Me.RaisePropertyChanged("IPADDR")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
        Public Property PKCODTIPODESPESABORDERO() As Integer
            Get
                Return Me.pKCODTIPODESPESABORDEROField
            End Get
            Set
                ' The Order values in this class run from 0 to 14 with no gaps or repeats, and the
                ' serializer writes elements in that sequence. Inserting a new property in the
                ' middle means renumbering every later one.
                Me.pKCODTIPODESPESABORDEROField = value
                Me.RaisePropertyChanged("PKCODTIPODESPESABORDERO")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
        Public Property DSCTIPODESPESA() As String
            Get
                Return Me.dSCTIPODESPESAField
            End Get
            Set
                Me.dSCTIPODESPESAField = value
                Me.RaisePropertyChanged("DSCTIPODESPESA")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=4)>  _
        Public Property DATCTRINCLUSAO() As Date
            Get
                Return Me.dATCTRINCLUSAOField
            End Get
            Set
                ' Assigning a Date always replaces the whole value. There is no separate date or
                ' time part to update.
                Me.dATCTRINCLUSAOField = value
                Me.RaisePropertyChanged("DATCTRINCLUSAO")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=5)>  _
        Public Property CODFEDERACAO() As Integer
            Get
                Return Me.cODFEDERACAOField
            End Get
            Set
                ' Because Option Strict is Off, a caller may assign a Long or a numeric String to
                ' this property, and the conversion runs at the call site before the setter. For
                ' example, a Long of 3000000000 does not fit in an Integer and throws
                ' OverflowException there, leaving the field and the event untouched.
                Me.cODFEDERACAOField = value
                Me.RaisePropertyChanged("CODFEDERACAO")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=6)>  _
        Public Property INDVALORFIXO() As Boolean
            Get
                Return Me.iNDVALORFIXOField
            End Get
            Set
                ' The Boolean flags in this class are independent of one another. Setting
                ' INDVALORFIXO never changes INDVALORTOTALPAGO or any other flag, and each
                ' assignment raises only its own name.
                Me.iNDVALORFIXOField = value
                Me.RaisePropertyChanged("INDVALORFIXO")
            End Set
        End Property
        
        '''<remarks/>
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
        
        '''<remarks/>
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
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=9)>  _
        Public Property SGLSESSAO() As String
            Get
                Return Me.sGLSESSAOField
            End Get
            Set
                ' SGLSESSAO is an ordinary String with no length limit, so an empty string and
                ' Nothing are both accepted. Only Nothing is dropped from the XML output.
                Me.sGLSESSAOField = value
                Me.RaisePropertyChanged("SGLSESSAO")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=10)>  _
        Public Property INDFEDERACAO() As Boolean
            Get
                Return Me.iNDFEDERACAOField
            End Get
            Set
                Me.iNDFEDERACAOField = value
                Me.RaisePropertyChanged("INDFEDERACAO")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=11)>  _
        Public Property INDMANDANTE() As Boolean
            Get
                Return Me.iNDMANDANTEField
            End Get
            Set
                Me.iNDMANDANTEField = value
                Me.RaisePropertyChanged("INDMANDANTE")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=12)>  _
        Public Property INDVALORTOTALPAGO() As Boolean
            Get
                Return Me.iNDVALORTOTALPAGOField
            End Get
            Set
                Me.iNDVALORTOTALPAGOField = value
                Me.RaisePropertyChanged("INDVALORTOTALPAGO")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=13)>  _
        Public Property DSCIMPOSTORETIDO() As String
            Get
                Return Me.dSCIMPOSTORETIDOField
            End Get
            Set
                ' DSCIMPOSTORETIDO sits at Order 13, between the two Boolean flags
                ' INDVALORTOTALPAGO and INDNOTAFISCAL. Its position in the XML follows Order, not
                ' its type.
                Me.dSCIMPOSTORETIDOField = value
                Me.RaisePropertyChanged("DSCIMPOSTORETIDO")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=14)>  _
        Public Property INDNOTAFISCAL() As Boolean
            Get
                Return Me.iNDNOTAFISCALField
            End Get
            Set
                Me.iNDNOTAFISCALField = value
                Me.RaisePropertyChanged("INDNOTAFISCAL")
            End Set
        End Property
        
        ''' <summary>
        ''' Declaring the event with Implements ties it to INotifyPropertyChanged.PropertyChanged,
        ''' so code that holds only the interface can subscribe. Each instance keeps its own
        ''' subscriber list.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' The method is Protected so that subclasses can raise notifications for properties they
        ''' add. Callers must pass the exact property name, as every setter above does.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' RaiseEvent does nothing when no handler is attached, so setters work on new or
            ' deserialized objects that have no subscribers. Handlers run synchronously on the
            ' setter's thread, and an exception thrown by a handler propagates out of the setter
            ' after the field has already changed.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    '''<remarks/>
    <Serializable(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class DBGRUPORECEITA
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' This second record repeats the GERALOG, IPADDR, DATCTRINCLUSAO and NOMCTR fields of the
        ''' first class, but at different Order positions. For example, DATCTRINCLUSAO is Order 5
        ''' here and Order 4 in DBTIPODESPESABORDERO, so XML from one class cannot be read as the
        ''' other.
        ''' </summary>
        Private gERALOGField As Boolean
        
        Private iPADDRField As String
        
        Private pKCODGRUPORECEITAField As Integer
        
        Private dSCGRUPORECEITAField As String
        
        ''' <summary>
        ''' NUMSEQUENCIA has no range check. Negative values, zero, and values repeated across
        ''' records are all accepted as given.
        ''' </summary>
        Private nUMSEQUENCIAField As Integer
        
        Private dATCTRINCLUSAOField As Date
        
        Private nOMCTRACESSOField As String
        
        Private nOMCTRPROCESSOField As String
        
        ''' <summary>
        ''' DBBORDEROSETOR also has a field with this name, at Order 3. The two are separate fields
        ''' on separate objects, and setting one never updates the other.
        ''' </summary>
        Private cODBORDEROFUTEBOLField As Integer
        
        Private iNDMANDANTEField As Boolean
        
        '''<remarks/>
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
        
        '''<remarks/>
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
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
        Public Property PKCODGRUPORECEITA() As Integer
            Get
                Return Me.pKCODGRUPORECEITAField
            End Get
            Set
                Me.pKCODGRUPORECEITAField = value
                Me.RaisePropertyChanged("PKCODGRUPORECEITA")
            End Set
        End Property
        
        '''<remarks/>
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
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=4)>  _
        Public Property NUMSEQUENCIA() As Integer
            Get
                Return Me.nUMSEQUENCIAField
            End Get
            Set
                ' As in the other classes, the field is updated first and the notification
                ' follows, even when the value does not change. Setting NUMSEQUENCIA from 2 to 2
                ' still raises the event once.
                Me.nUMSEQUENCIAField = value
                Me.RaisePropertyChanged("NUMSEQUENCIA")
            End Set
        End Property
        
        '''<remarks/>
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
        
        '''<remarks/>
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
        
        '''<remarks/>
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
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=8)>  _
        Public Property CODBORDEROFUTEBOL() As Integer
            Get
                Return Me.cODBORDEROFUTEBOLField
            End Get
            Set
                ' Nothing here confirms that the code points to an existing record. Any Integer,
                ' including 0, is stored and announced.
                Me.cODBORDEROFUTEBOLField = value
                Me.RaisePropertyChanged("CODBORDEROFUTEBOL")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=9)>  _
        Public Property INDMANDANTE() As Boolean
            Get
                Return Me.iNDMANDANTEField
            End Get
            Set
                ' INDMANDANTE is the last element, at Order 9. A property added to this class
                ' would take Order 10 unless the existing values are renumbered.
                Me.iNDMANDANTEField = value
                Me.RaisePropertyChanged("INDMANDANTE")
            End Set
        End Property
        
        ''' <summary>
        ''' This event is separate from the event of the same name in the other two classes. A
        ''' subscription on one class never hears changes made on another.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' The event arguments carry only the property name, not the old or new value. Handlers
            ' must read the property from the sender to learn what changed.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    '''<remarks/>
    <Serializable(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class DBBORDEROSETOR
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' The third record has the most numeric fields: three Integer counts, two Decimal amounts
        ''' and four Integer codes, alongside the shared log and access fields.
        ''' </summary>
        Private gERALOGField As Boolean
        
        Private iPADDRField As String
        
        Private pKCODBORDEROSETORField As Integer
        
        Private cODBORDEROFUTEBOLField As Integer
        
        Private nOMSETORBORDEROField As String
        
        ''' <summary>
        ''' QTDDISPONIBILIZADO, QTDDEVOLVIDO and QTDUTILIZADO are independent Integers. This class
        ''' enforces no relation between them and accepts any combination, including negative
        ''' values.
        ''' </summary>
        Private qTDDISPONIBILIZADOField As Integer
        
        Private qTDDEVOLVIDOField As Integer
        
        Private qTDUTILIZADOField As Integer
        
        ''' <summary>
        ''' Decimal holds base-10 values exactly, so 0.1 is stored as 0.1 rather than as a binary
        ''' approximation. XmlSerializer writes it as an xs:decimal element.
        ''' </summary>
        Private vLRRENDAField As Decimal
        
        Private dATCTRINCLUSAOField As Date
        
        Private nOMCTRACESSOField As String
        
        Private nOMCTRPROCESSOField As String
        
        Private cODGRUPORECEITAField As Integer
        
        ''' <summary>
        ''' Nothing in this class computes VLRRENDA from VLRUNITARIO or any count. Setting one
        ''' amount leaves the others, and their events, untouched.
        ''' </summary>
        Private vLRUNITARIOField As Decimal
        
        Private cODSETORLOCALCOMPETICAOField As Integer
        
        '''<remarks/>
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
        
        '''<remarks/>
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
        
        '''<remarks/>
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
        
        '''<remarks/>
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
        
        '''<remarks/>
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
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=5)>  _
        Public Property QTDDISPONIBILIZADO() As Integer
            Get
                Return Me.qTDDISPONIBILIZADOField
            End Get
            Set
                ' Setting a count raises an event for that count only. A listener that shows
                ' values derived from several counts must handle each count's name to stay
                ' current.
                Me.qTDDISPONIBILIZADOField = value
                Me.RaisePropertyChanged("QTDDISPONIBILIZADO")
            End Set
        End Property
        
        '''<remarks/>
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
        
        '''<remarks/>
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
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=8)>  _
        Public Property VLRRENDA() As Decimal
            Get
                Return Me.vLRRENDAField
            End Get
            Set
                ' The Decimal is stored with the scale it was given, so 10.50 keeps its trailing
                ' zero. It is written to XML in that same form.
                Me.vLRRENDAField = value
                Me.RaisePropertyChanged("VLRRENDA")
            End Set
        End Property
        
        '''<remarks/>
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
        
        '''<remarks/>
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
        
        '''<remarks/>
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
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=12)>  _
        Public Property CODGRUPORECEITA() As Integer
            Get
                Return Me.cODGRUPORECEITAField
            End Get
            Set
                ' The field is set and then announced under the name CODGRUPORECEITA. No lookup or
                ' consistency check against any DBGRUPORECEITA object takes place.
                Me.cODGRUPORECEITAField = value
                Me.RaisePropertyChanged("CODGRUPORECEITA")
            End Set
        End Property
        
        '''<remarks/>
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
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=14)>  _
        Public Property CODSETORLOCALCOMPETICAO() As Integer
            Get
                Return Me.cODSETORLOCALCOMPETICAOField
            End Get
            Set
                ' CODSETORLOCALCOMPETICAO is the final element, at Order 14, matching the highest
                ' Order used by DBTIPODESPESABORDERO although the two classes' element lists
                ' otherwise differ.
                Me.cODSETORLOCALCOMPETICAOField = value
                Me.RaisePropertyChanged("CODSETORLOCALCOMPETICAO")
            End Set
        End Property
        
        ''' <summary>
        ''' Each DBBORDEROSETOR instance has its own handler list. A handler attached to one setor
        ''' record is not called when another record changes.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' A new PropertyChangedEventArgs is created on every call, even when no handler is
            ' attached. The sender passed is always the instance whose field just changed.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
End Namespace
