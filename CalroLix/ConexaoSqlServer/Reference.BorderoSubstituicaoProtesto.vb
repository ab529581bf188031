' Four record classes, DBBORDERO, DBSUBSTITUICAO, DBPROTESTOJOGO and DBPEDIDOTEMPO, carry values
' to and from an XML service through XmlSerializer. Each class keeps one private field per public
' property, and the properties are the only route the serializer uses. Writing a request reads the
' getters in Order sequence, and reading a response builds a new record and calls the setters one
' element at a time. Every setter stores its value first and then calls its class's
' RaisePropertyChanged, which raises INotifyPropertyChanged.PropertyChanged so bound screens can
' refresh. The classes share no state: each instance owns its fields and its own handler list, and
' no call order is required beyond the fixed element Order.
Option Strict On
Option Explicit On


Namespace ConexaoSqlServer
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class DBBORDERO
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' These are private backing fields. XmlSerializer reads and writes the public properties
        ''' below, not these fields. Assigning a field directly skips the change notification that
        ''' bound screens rely on.
        ''' </summary>
        Private gERALOGField As Boolean
        
        ''' <summary>
        ''' No format is checked. Any text assigned through IPADDR is stored and serialized
        ''' unchanged, and XmlSerializer escapes characters such as &lt; and &amp; in the element
        ''' text.
        ''' </summary>
        Private iPADDRField As String
        
        ''' <summary>
        ''' Starts at 0 in every new instance and changes only through the PKCODBORDERO setter,
        ''' because no other member of this class writes it.
        ''' </summary>
        Private pKCODBORDEROField As Integer
        
        ''' <summary>
        ''' Like the other QTD fields here, this is an Integer with no lower or upper bound.
        ''' Assigning -3 stores -3 and serializes it as -3, and nothing treats it as a count.
        ''' </summary>
        Private qTDCADEIRAField As Integer
        
        Private qTDCADEIRAMEIAField As Integer
        
        Private qTDARQUIBANCADAField As Integer
        
        Private qTDARQUIBANCADAMEIAField As Integer
        
        Private qTDVENDAANTECIPADAField As Integer
        
        Private qTDSOCIOSField As Integer
        
        Private qTDOUTROSField As Integer
        
        ''' <summary>
        ''' XmlSerializer writes Decimal values in the invariant culture. A value of 12.5 therefore
        ''' appears as 12.5 with a period, even on a machine whose regional settings use a comma.
        ''' </summary>
        Private vLRCADEIRAField As Decimal
        
        Private vLRCADEIRAMEIAField As Decimal
        
        Private vLRARQUIBANCADAField As Decimal
        
        Private vLRARQUIBANCADAMEIAField As Decimal
        
        Private vLRVENDAANTECIPADAField As Decimal
        
        Private vLRSOCIOSField As Decimal
        
        Private vLROUTROSField As Decimal
        
        ''' <summary>
        ''' Worked case: on a new record, after VLRCADEIRA = 30 and VLROUTROS = 20 are set, this
        ''' field still reads 0 until VLRTOTALBRUTO itself is assigned, and the XML carries 0 for
        ''' it.
        ''' </summary>
        Private vLRTOTALBRUTOField As Decimal
        
        Private qTDCONVIDADOSField As Integer
        
        Private qTDCREDENCIADOSField As Integer
        
        Private qTDIMPRENSAField As Integer
        
        ''' <summary>
        ''' CODJOGO appears in all four classes, but each copy is a separate field on a separate
        ''' type. Setting it on a DBBORDERO has no effect on any DBSUBSTITUICAO or other record.
        ''' </summary>
        Private cODJOGOField As Integer
        
        ''' <summary>
        ''' Defaults to Date.MinValue, 0001-01-01 at midnight. A response that omits this element
        ''' leaves that default in place, because XmlSerializer calls setters only for the elements
        ''' it finds.
        ''' </summary>
        Private dATCTRINCLUSAOField As Date
        
        Private nOMCTRPROCESSOField As String
        
        Private nOMCTRACESSOField As String
        
        Private cODPROFISSIONALFILIADOField As Integer
        
        Private cODOFICIALField As Integer
        
        ''' <summary>
        ''' The Order values fix the sequence of elements in the XML, independent of declaration
        ''' order. Once one element of a type has an Order, XmlSerializer requires all of them to
        ''' have one. A new property therefore needs the next free number, and renumbering changes
        ''' the sequence exchanged with the service.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property GERALOG() As Boolean
            Get
                ' Returns the stored field with no computation. Reading a property therefore never
                ' raises PropertyChanged, and a handler can read any property without re-entering
                ' the notification.
                Return Me.gERALOGField
            End Get
            Set
                ' The field is written before the notification, so a handler that reads GERALOG
                ' already sees the new value. If a handler throws, the exception leaves the
                ' setter, but the assignment has already taken effect.
                Me.gERALOGField = value
                ' This is raised on every assignment, even when the new value equals the old one,
                ' so bound controls refresh each time. It fires synchronously on the thread that
                ' sets the property. If a Windows Forms control is bound, set the property from
                ' the UI thread.
                Me.RaisePropertyChanged("GERALOG")
            End Set
        End Property
        
        ''' <summary>
        ''' A string left as Nothing is left out of the XML. It is not sent as an empty element, so
        ''' the receiver sees a missing element.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property IPADDR() As String
            Get
                ' Returns the same string reference that was assigned. String is immutable, so a
                ' caller cannot change the stored text through it.
                Return Me.iPADDRField
            End Get
            Set
                Me.iPADDRField = value
                Me.RaisePropertyChanged("IPADDR")
            End Set
        End Property
        
        ''' <summary>
        ''' Integer elements are always written. An unset value goes out as 0, so 0 and "not set"
        ''' look the same in the XML. An incoming value outside the 32-bit Integer range makes
        ''' deserialization fail.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
        Public Property PKCODBORDERO() As Integer
            Get
                ' Returns the key exactly as last set by a caller or by deserialization. No lookup
                ' or validation happens here.
                Return Me.pKCODBORDEROField
            End Get
            Set
                Me.pKCODBORDEROField = value
                Me.RaisePropertyChanged("PKCODBORDERO")
            End Set
        End Property
        
        ''' <summary>
        ''' QTDCADEIRA through QTDOUTROS occupy Orders 3 to 9 with no gaps. A new count placed among
        ''' them can only get a free number if every later element, from VLRCADEIRA onward, moves
        ''' up.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
        Public Property QTDCADEIRA() As Integer
            Get
                Return Me.qTDCADEIRAField
            End Get
            Set
                ' Any Integer is accepted, negatives included. For example, QTDCADEIRA = -2 is
                ' stored and later written as a QTDCADEIRA element with text -2.
                Me.qTDCADEIRAField = value
                Me.RaisePropertyChanged("QTDCADEIRA")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=4)>  _
        Public Property QTDCADEIRAMEIA() As Integer
            Get
                Return Me.qTDCADEIRAMEIAField
            End Get
            Set
                Me.qTDCADEIRAMEIAField = value
                Me.RaisePropertyChanged("QTDCADEIRAMEIA")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=5)>  _
        Public Property QTDARQUIBANCADA() As Integer
            Get
                Return Me.qTDARQUIBANCADAField
            End Get
            Set
                Me.qTDARQUIBANCADAField = value
                Me.RaisePropertyChanged("QTDARQUIBANCADA")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=6)>  _
        Public Property QTDARQUIBANCADAMEIA() As Integer
            Get
                Return Me.qTDARQUIBANCADAMEIAField
            End Get
            Set
                Me.qTDARQUIBANCADAMEIAField = value
                Me.RaisePropertyChanged("QTDARQUIBANCADAMEIA")
            End Set
        End Property
        
        ''' <summary>
        ''' This count and its Decimal partner VLRVENDAANTECIPADA (Order 14) are independent.
        ''' Setting one neither changes nor notifies the other.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=7)>  _
        Public Property QTDVENDAANTECIPADA() As Integer
            Get
                Return Me.qTDVENDAANTECIPADAField
            End Get
            Set
                Me.qTDVENDAANTECIPADAField = value
                Me.RaisePropertyChanged("QTDVENDAANTECIPADA")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=8)>  _
        Public Property QTDSOCIOS() As Integer
            Get
                Return Me.qTDSOCIOSField
            End Get
            Set
                Me.qTDSOCIOSField = value
                Me.RaisePropertyChanged("QTDSOCIOS")
            End Set
        End Property
        
        ''' <summary>
        ''' Order 9 closes the first Integer group, and the Decimal group starts at Order 10 with
        ''' VLRCADEIRA. In the XML, all counts up to QTDOUTROS precede the amounts, and three more
        ''' counts follow VLRTOTALBRUTO.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=9)>  _
        Public Property QTDOUTROS() As Integer
            Get
                Return Me.qTDOUTROSField
            End Get
            Set
                Me.qTDOUTROSField = value
                Me.RaisePropertyChanged("QTDOUTROS")
            End Set
        End Property
        
        ''' <summary>
        ''' Decimal values are stored exactly as assigned. No rounding or scale is applied in this
        ''' class.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=10)>  _
        Public Property VLRCADEIRA() As Decimal
            Get
                Return Me.vLRCADEIRAField
            End Get
            Set
                ' Under Option Strict On, Double to Decimal is a narrowing conversion. Assigning a
                ' Double here needs an explicit CDec, or the code does not compile.
                Me.vLRCADEIRAField = value
                Me.RaisePropertyChanged("VLRCADEIRA")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=11)>  _
        Public Property VLRCADEIRAMEIA() As Decimal
            Get
                Return Me.vLRCADEIRAMEIAField
            End Get
            Set
                Me.vLRCADEIRAMEIAField = value
                Me.RaisePropertyChanged("VLRCADEIRAMEIA")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=12)>  _
        Public Property VLRARQUIBANCADA() As Decimal
            Get
                Return Me.vLRARQUIBANCADAField
            End Get
            Set
                Me.vLRARQUIBANCADAField = value
                Me.RaisePropertyChanged("VLRARQUIBANCADA")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=13)>  _
        Public Property VLRARQUIBANCADAMEIA() As Decimal
            Get
                Return Me.vLRARQUIBANCADAMEIAField
            End Get
            Set
                ' No locking surrounds the field. A Decimal is 16 bytes and is not written in one
                ' atomic step, so reading it on another thread during this assignment needs
                ' outside synchronization.
                Me.vLRARQUIBANCADAMEIAField = value
                Me.RaisePropertyChanged("VLRARQUIBANCADAMEIA")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=14)>  _
        Public Property VLRVENDAANTECIPADA() As Decimal
            Get
                Return Me.vLRVENDAANTECIPADAField
            End Get
            Set
                Me.vLRVENDAANTECIPADAField = value
                Me.RaisePropertyChanged("VLRVENDAANTECIPADA")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=15)>  _
        Public Property VLRSOCIOS() As Decimal
            Get
                Return Me.vLRSOCIOSField
            End Get
            Set
                Me.vLRSOCIOSField = value
                Me.RaisePropertyChanged("VLRSOCIOS")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=16)>  _
        Public Property VLROUTROS() As Decimal
            Get
                Return Me.vLROUTROSField
            End Get
            Set
                Me.vLROUTROSField = value
                Me.RaisePropertyChanged("VLROUTROS")
            End Set
        End Property
        
        ''' <summary>
        ''' This value is stored as given. Nothing in this class sums the other VLR or QTD fields.
        ''' Setting any of those fields raises no change notification for this property.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=17)>  _
        Public Property VLRTOTALBRUTO() As Decimal
            Get
                Return Me.vLRTOTALBRUTOField
            End Get
            Set
                Me.vLRTOTALBRUTOField = value
                Me.RaisePropertyChanged("VLRTOTALBRUTO")
            End Set
        End Property
        
        ''' <summary>
        ''' QTDCONVIDADOS, QTDCREDENCIADOS and QTDIMPRENSA are Integers like QTDCADEIRA, but they
        ''' come after the total in the XML. Their position comes only from Orders 18 to 20.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=18)>  _
        Public Property QTDCONVIDADOS() As Integer
            Get
                Return Me.qTDCONVIDADOSField
            End Get
            Set
                Me.qTDCONVIDADOSField = value
                Me.RaisePropertyChanged("QTDCONVIDADOS")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=19)>  _
        Public Property QTDCREDENCIADOS() As Integer
            Get
                Return Me.qTDCREDENCIADOSField
            End Get
            Set
                Me.qTDCREDENCIADOSField = value
                Me.RaisePropertyChanged("QTDCREDENCIADOS")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=20)>  _
        Public Property QTDIMPRENSA() As Integer
            Get
                Return Me.qTDIMPRENSAField
            End Get
            Set
                Me.qTDIMPRENSAField = value
                Me.RaisePropertyChanged("QTDIMPRENSA")
            End Set
        End Property
        
        ''' <summary>
        ''' In DBBORDERO, CODJOGO sits at Order 21, while the other three classes place it at Order
        ''' 3. Each Order value is local to its own type.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=21)>  _
        Public Property CODJOGO() As Integer
            Get
                Return Me.cODJOGOField
            End Get
            Set
                Me.cODJOGOField = value
                Me.RaisePropertyChanged("CODJOGO")
            End Set
        End Property
        
        ''' <summary>
        ''' Date is a value type and is always serialized. If it is never set, it is sent as
        ''' Date.MinValue rather than left out.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=22)>  _
        Public Property DATCTRINCLUSAO() As Date
            Get
                Return Me.dATCTRINCLUSAOField
            End Get
            Set
                ' The Kind of the assigned Date is kept. XmlSerializer writes a Utc value with a Z
                ' suffix, a Local value with the machine's offset and an Unspecified value with
                ' neither, so one clock time can reach the service in three forms.
                Me.dATCTRINCLUSAOField = value
                Me.RaisePropertyChanged("DATCTRINCLUSAO")
            End Set
        End Property
        
        ''' <summary>
        ''' Here NOMCTRPROCESSO comes before NOMCTRACESSO (Order 23, then 24). The other three
        ''' classes in this file use the reverse sequence. Each class must keep its own order, so do
        ''' not align them.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=23)>  _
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
        ''' Order 24 here, while the same property is Order 9 in DBSUBSTITUICAO and DBPROTESTOJOGO
        ''' and Order 7 in DBPEDIDOTEMPO.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=24)>  _
        Public Property NOMCTRACESSO() As String
            Get
                Return Me.nOMCTRACESSOField
            End Get
            Set
                Me.nOMCTRACESSOField = value
                Me.RaisePropertyChanged("NOMCTRACESSO")
            End Set
        End Property
        
        ''' <summary>
        ''' DBPROTESTOJOGO also has CODPROFISSIONALFILIADO, at Order 5. The two are unrelated
        ''' properties on different types and share no value.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=25)>  _
        Public Property CODPROFISSIONALFILIADO() As Integer
            Get
                Return Me.cODPROFISSIONALFILIADOField
            End Get
            Set
                Me.cODPROFISSIONALFILIADOField = value
                Me.RaisePropertyChanged("CODPROFISSIONALFILIADO")
            End Set
        End Property
        
        ''' <summary>
        ''' This is the highest Order in DBBORDERO. Twenty-seven elements are written, numbered 0 to
        ''' 26, so an appended property takes Order 27.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=26)>  _
        Public Property CODOFICIAL() As Integer
            Get
                Return Me.cODOFICIALField
            End Get
            Set
                Me.cODOFICIALField = value
                Me.RaisePropertyChanged("CODOFICIAL")
            End Set
        End Property
        
        ''' <summary>
        ''' A subscribed handler keeps its target reachable for as long as this record lives. A
        ''' screen that subscribes should remove its handler when it closes.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' propertyName must equal the public property name exactly, because bindings find the
        ''' property by this string. If a property is renamed without changing its string, bound
        ''' controls stay stale and no error is raised.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' XmlSerializer creates the record itself and assigns every element through these
            ' setters, so reading a response raises one PropertyChanged per element before any
            ' handler can be attached. RaiseEvent does nothing when no handler is attached, so
            ' that never fails.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class DBSUBSTITUICAO
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' The same per-property pattern applies here: each setter notifies unconditionally, and
        ''' Order fixes the XML sequence. Each type keeps its own Order numbering.
        ''' </summary>
        Private gERALOGField As Boolean
        
        ''' <summary>
        ''' Each class keeps its own GERALOG and IPADDR at Orders 0 and 1, with no shared base type.
        ''' Copying them between record types must be done property by property.
        ''' </summary>
        Private iPADDRField As String
        
        ''' <summary>
        ''' Holds 0 in a newly created record. Nothing in this class generates or checks the key.
        ''' </summary>
        Private pKCODSUBSTITUICAOField As Integer
        
        Private cODJOGOField As Integer
        
        Private cODATLETAENTRADAField As Integer
        
        Private cODATLETASAIDAField As Integer
        
        ''' <summary>
        ''' NUMETAPA also exists in DBPEDIDOTEMPO, at Order 5 there and Order 6 here. No range is
        ''' enforced, so 0 and negative values pass through.
        ''' </summary>
        Private nUMETAPAField As Integer
        
        ''' <summary>
        ''' A plain Integer. The class attaches no unit to it and does not relate it to DATTEMPOJOGO
        ''' or DATTEMPOCORRIDO.
        ''' </summary>
        Private qTDTEMPOJOGADOField As Integer
        
        Private dATCTRINCLUSAOField As Date
        
        ''' <summary>
        ''' The only String fields in this class are IPADDR, NOMCTRACESSO and NOMCTRPROCESSO. Only
        ''' these three can be left out of the XML, and every other element is always written.
        ''' </summary>
        Private nOMCTRACESSOField As String
        
        Private nOMCTRPROCESSOField As String
        
        ''' <summary>
        ''' Defaults to Date.MinValue. A value built as Date.MinValue.AddMinutes(45) is serialized
        ''' as 0001-01-01T00:45:00, with the 0001-01-01 date included.
        ''' </summary>
        Private dATTEMPOJOGOField As Date
        
        Private dATTEMPOCORRIDOField As Date
        
        Private qTDPONTOAField As Integer
        
        Private qTDPONTOBField As Integer
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property GERALOG() As Boolean
            Get
                ' Every getter in this class is a plain field read, so reading properties inside a
                ' handler never re-enters RaisePropertyChanged.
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
        ''' Incoming text that is not a whole number, such as 12.5, makes XmlSerializer's
        ''' Deserialize throw an InvalidOperationException instead of storing a value.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
        Public Property PKCODSUBSTITUICAO() As Integer
            Get
                Return Me.pKCODSUBSTITUICAOField
            End Get
            Set
                Me.pKCODSUBSTITUICAOField = value
                Me.RaisePropertyChanged("PKCODSUBSTITUICAO")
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
        
        ''' <summary>
        ''' CODATLETAENTRADA and CODATLETASAIDA are independent Integers. Nothing here stops them
        ''' from being equal, or 0 when unset.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=4)>  _
        Public Property CODATLETAENTRADA() As Integer
            Get
                Return Me.cODATLETAENTRADAField
            End Get
            Set
                ' Raises PropertyChanged for CODATLETAENTRADA alone. A binding that depends on
                ' both codes must listen for both names.
                Me.cODATLETAENTRADAField = value
                Me.RaisePropertyChanged("CODATLETAENTRADA")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=5)>  _
        Public Property CODATLETASAIDA() As Integer
            Get
                Return Me.cODATLETASAIDAField
            End Get
            Set
                Me.cODATLETASAIDAField = value
                Me.RaisePropertyChanged("CODATLETASAIDA")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=6)>  _
        Public Property NUMETAPA() As Integer
            Get
                Return Me.nUMETAPAField
            End Get
            Set
                Me.nUMETAPAField = value
                Me.RaisePropertyChanged("NUMETAPA")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=7)>  _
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
        ''' Order 8 here, while the same property is Order 22 in DBBORDERO, 8 in DBPROTESTOJOGO and
        ''' 6 in DBPEDIDOTEMPO.
        ''' </summary>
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
        Public Property NOMCTRACESSO() As String
            Get
                Return Me.nOMCTRACESSOField
            End Get
            Set
                Me.nOMCTRACESSOField = value
                Me.RaisePropertyChanged("NOMCTRACESSO")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=10)>  _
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
        ''' DATTEMPOJOGO is a full Date value, so whatever date part it holds is sent along with the
        ''' time of day.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=11)>  _
        Public Property DATTEMPOJOGO() As Date
            Get
                Return Me.dATTEMPOJOGOField
            End Get
            Set
                ' Only the assigned Date is kept. Nothing derives DATTEMPOCORRIDO from this value
                ' or checks one against the other.
                Me.dATTEMPOJOGOField = value
                Me.RaisePropertyChanged("DATTEMPOJOGO")
            End Set
        End Property
        
        ''' <summary>
        ''' As with DATTEMPOJOGO, this field is never left out of the XML. If it is unset, it goes
        ''' out as Date.MinValue.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=12)>  _
        Public Property DATTEMPOCORRIDO() As Date
            Get
                Return Me.dATTEMPOCORRIDOField
            End Get
            Set
                Me.dATTEMPOCORRIDOField = value
                Me.RaisePropertyChanged("DATTEMPOCORRIDO")
            End Set
        End Property
        
        ''' <summary>
        ''' QTDPONTOA and QTDPONTOB are set independently. This class does not check them against
        ''' each other or against any other record.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=13)>  _
        Public Property QTDPONTOA() As Integer
            Get
                Return Me.qTDPONTOAField
            End Get
            Set
                Me.qTDPONTOAField = value
                Me.RaisePropertyChanged("QTDPONTOA")
            End Set
        End Property
        
        ''' <summary>
        ''' Order 14 is the last in this class, which writes 15 elements numbered 0 to 14, so an
        ''' added property takes Order 15.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=14)>  _
        Public Property QTDPONTOB() As Integer
            Get
                Return Me.qTDPONTOBField
            End Get
            Set
                Me.qTDPONTOBField = value
                Me.RaisePropertyChanged("QTDPONTOB")
            End Set
        End Property
        
        ''' <summary>
        ''' Each DBSUBSTITUICAO instance has its own handler list. Subscribing to one record does
        ''' not report changes on another, even when both hold the same CODJOGO.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Builds a new PropertyChangedEventArgs on each call, and handlers receive this record as
        ''' sender, so one handler shared across many records can tell them apart.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' RaiseEvent calls the handlers one after another on the current thread, in the order
            ' they were added. An exception in one handler stops the rest and surfaces from the
            ' property setter.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class DBPROTESTOJOGO
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' CODTIME, CODPROFISSIONALFILIADO and CODATLETA are plain Integers with no rule tying them
        ''' together. Any combination can be sent, and each unset one goes out as 0.
        ''' </summary>
        Private gERALOGField As Boolean
        
        Private iPADDRField As String
        
        ''' <summary>
        ''' Holds 0 until set. Order 2 holds the key in all four classes, each under its own
        ''' property name.
        ''' </summary>
        Private pKCODPROTESTOJOGOField As Integer
        
        Private cODJOGOField As Integer
        
        Private cODTIMEField As Integer
        
        Private cODPROFISSIONALFILIADOField As Integer
        
        Private cODATLETAField As Integer
        
        ''' <summary>
        ''' Free text. XmlSerializer escapes markup characters when writing and restores them when
        ''' reading, so a description containing &lt; or &amp; comes back unchanged.
        ''' </summary>
        Private dSCPROTESTOField As String
        
        Private dATCTRINCLUSAOField As Date
        
        ''' <summary>
        ''' This class has four String fields: IPADDR, DSCPROTESTO, NOMCTRACESSO and NOMCTRPROCESSO.
        ''' Only those can be omitted from the XML, and every other element is always present.
        ''' </summary>
        Private nOMCTRACESSOField As String
        
        Private nOMCTRPROCESSOField As String
        
        ''' <summary>
        ''' XmlSerializer writes this Boolean as lowercase true or false. On reading, it accepts
        ''' only the XML boolean forms true, false, 1 and 0, so True with a capital letter fails.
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
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
        Public Property PKCODPROTESTOJOGO() As Integer
            Get
                Return Me.pKCODPROTESTOJOGOField
            End Get
            Set
                Me.pKCODPROTESTOJOGOField = value
                Me.RaisePropertyChanged("PKCODPROTESTOJOGO")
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
        
        ''' <summary>
        ''' CODTIME is Order 4 here and also Order 4 in DBPEDIDOTEMPO, but the two types share
        ''' nothing beyond the matching element name.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=4)>  _
        Public Property CODTIME() As Integer
            Get
                Return Me.cODTIMEField
            End Get
            Set
                Me.cODTIMEField = value
                Me.RaisePropertyChanged("CODTIME")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=5)>  _
        Public Property CODPROFISSIONALFILIADO() As Integer
            Get
                Return Me.cODPROFISSIONALFILIADOField
            End Get
            Set
                Me.cODPROFISSIONALFILIADOField = value
                Me.RaisePropertyChanged("CODPROFISSIONALFILIADO")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=6)>  _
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
        ''' This class applies no length check to the text. Whatever is assigned is serialized as it
        ''' is, and a value of Nothing is left out.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=7)>  _
        Public Property DSCPROTESTO() As String
            Get
                ' Returns Nothing for a record whose description was never set, or whose response
                ' lacked the DSCPROTESTO element.
                Return Me.dSCPROTESTOField
            End Get
            Set
                Me.dSCPROTESTOField = value
                Me.RaisePropertyChanged("DSCPROTESTO")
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
        Public Property NOMCTRACESSO() As String
            Get
                Return Me.nOMCTRACESSOField
            End Get
            Set
                Me.nOMCTRACESSOField = value
                Me.RaisePropertyChanged("NOMCTRACESSO")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=10)>  _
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
        ''' Each DBPROTESTOJOGO has its own subscriber list. A collection of records needs one
        ''' subscription per record to see every edit.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' The name is passed through without any check, so a string that matches no property
            ' is raised just the same and no error results.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class DBPEDIDOTEMPO
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' The same pattern applies here. QTDPLACAREQUIPEA and QTDPLACAREQUIPEB are set
        ''' independently of each other and of CODTIME.
        ''' </summary>
        Private gERALOGField As Boolean
        
        Private iPADDRField As String
        
        Private pKCODPEDIDOTEMPOField As Integer
        
        Private cODJOGOField As Integer
        
        Private cODTIMEField As Integer
        
        ''' <summary>
        ''' Order 5 here, directly after CODTIME. There is no range check, so any Integer passes.
        ''' </summary>
        Private nUMETAPAField As Integer
        
        Private dATCTRINCLUSAOField As Date
        
        ''' <summary>
        ''' NOMCTRACESSO, NOMCTRPROCESSO and IPADDR are the only String fields in this class, so
        ''' only they can be left out of the XML.
        ''' </summary>
        Private nOMCTRACESSOField As String
        
        Private nOMCTRPROCESSOField As String
        
        ''' <summary>
        ''' The fields are declared in the same interleaved sequence as their Orders, but only the
        ''' Order values decide the XML.
        ''' </summary>
        Private qTDPLACAREQUIPEAField As Integer
        
        Private dATTEMPOJOGOField As Date
        
        Private qTDPLACAREQUIPEBField As Integer
        
        Private dATTEMPOCORRIDOField As Date
        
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
        Public Property PKCODPEDIDOTEMPO() As Integer
            Get
                Return Me.pKCODPEDIDOTEMPOField
            End Get
            Set
                Me.pKCODPEDIDOTEMPOField = value
                Me.RaisePropertyChanged("PKCODPEDIDOTEMPO")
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
        Public Property CODTIME() As Integer
            Get
                Return Me.cODTIMEField
            End Get
            Set
                Me.cODTIMEField = value
                Me.RaisePropertyChanged("CODTIME")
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
        
        ''' <summary>
        ''' DATTEMPOJOGO (Order 10) sits between the two score fields (Order 9 and 11). The XML
        ''' follows Order, not the grouping by meaning, so moving the scores together changes the
        ''' element sequence.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=9)>  _
        Public Property QTDPLACAREQUIPEA() As Integer
            Get
                Return Me.qTDPLACAREQUIPEAField
            End Get
            Set
                ' The value is not compared with QTDPLACAREQUIPEB or capped. A pair of 3 and 1 is
                ' stored as given, and so is -1.
                Me.qTDPLACAREQUIPEAField = value
                Me.RaisePropertyChanged("QTDPLACAREQUIPEA")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=10)>  _
        Public Property DATTEMPOJOGO() As Date
            Get
                Return Me.dATTEMPOJOGOField
            End Get
            Set
                Me.dATTEMPOJOGOField = value
                Me.RaisePropertyChanged("DATTEMPOJOGO")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=11)>  _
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
        ''' Order 12 is the last here. There are 13 elements, numbered 0 to 12, so a new property
        ''' takes Order 13.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=12)>  _
        Public Property DATTEMPOCORRIDO() As Date
            Get
                Return Me.dATTEMPOCORRIDOField
            End Get
            Set
                Me.dATTEMPOCORRIDOField = value
                Me.RaisePropertyChanged("DATTEMPOCORRIDO")
            End Set
        End Property
        
        ''' <summary>
        ''' RaisePropertyChanged raises this event for each of the 13 properties, once per
        ''' assignment.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' Setters notify even when the value is unchanged. A handler that assigns the property
            ' it was just told about, even to the same value, re-enters here and recurses until
            ' the stack overflows.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
End Namespace
