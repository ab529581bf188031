' Defines two XML-serializable data classes for a web service exchange. dbIntegracaoCalroLix is a
' root with thirteen members: Jogo and Bordero, which are single nested objects, and eleven arrays
' of item types. DBJOGO holds the fifty-four scalar members that fill the Jogo element. Both
' classes follow one pattern: each public property wraps a private field, and its setter stores
' the value and then calls RaisePropertyChanged with the property's own name. XmlSerializer reads
' the getters in Order sequence when writing and assigns through the setters when reading. No
' member validates or copies what it is given, so the output reflects the caller's objects as they
' stand at the moment of serialization.
Namespace wsConexaoCYRERO
    
    ''' <summary>
    ''' Root payload for the service, grouping one game's header with its related lists.
    ''' XmlSerializer writes members in their Order sequence, 0 through 12, which fixes the element
    ''' order on the wire. Once any serialized public member carries an Order, all of them must. A
    ''' new property without one makes the serializer throw InvalidOperationException when it is
    ''' built, so it needs its own Order value.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class dbIntegracaoCalroLix
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Setters store the reference they receive without copying. Arrays and nested objects stay
        ''' shared with the caller, so changes made through another reference show up in the next
        ''' serialization without raising any notification.
        ''' </summary>
        Private jogoField As DBJOGO
        
        ''' <summary>
        ''' Like every field of the root, this stays Nothing until a setter runs. A root created
        ''' with New and serialized at once writes only its own element, with no Jogo, no Bordero
        ''' and none of the list wrappers.
        ''' </summary>
        Private acaoJogoField() As DBACAOJOGO
        
        ''' <summary>
        ''' The XML element name comes from the property EscalaOficial, not from this field.
        ''' Renaming the field leaves the wire format unchanged, while renaming the property changes
        ''' it.
        ''' </summary>
        Private escalaOficialField() As DBESCALAOFICIAL
        
        ''' <summary>
        ''' Held as a plain array, so its length is fixed. Adding an item means building a new array
        ''' and assigning it, which is also the only way PropertyChanged is raised for this list.
        ''' </summary>
        Private escalacaoJogoField() As DBESCALACAOJOGO
        
        ''' <summary>
        ''' No rule links this list to EscalacaoJogo or to any other member, and each array is
        ''' stored and serialized on its own.
        ''' </summary>
        Private escalacaoProfissionalField() As DBESCALACAOPROFISSIONAL
        
        Private pedidoTempoField() As DBPEDIDOTEMPO
        
        Private protestoJogoField() As DBPROTESTOJOGO
        
        Private substituicaoField() As DBSUBSTITUICAO
        
        ''' <summary>
        ''' This is the second single-object field of the root, alongside jogoField. Every other
        ''' field here is an array.
        ''' </summary>
        Private borderoField As DBBORDERO
        
        Private titularPedidoTempoField() As DBTITULARPEDIDOTEMPO
        
        Private etapaField() As DBETAPA
        
        Private redesignacaoLiberoField() As DBREDESIGNACAOLIBERO
        
        ''' <summary>
        ''' This is the last field. Its property carries Order 12, the highest in the root, so its
        ''' wrapper is written last.
        ''' </summary>
        Private profissionalFiliadoField() As DBPROFISSIONALFILIADO
        
        ''' <summary>
        ''' Written as one nested element rather than a list. When Jogo is Nothing the element is
        ''' absent and the payload carries no game header at all.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property Jogo() As DBJOGO
            Get
                ' A change made through the returned DBJOGO raises PropertyChanged on that DBJOGO
                ' only. The root does not subscribe to it and raises nothing of its own.
                Return Me.jogoField
            End Get
            Set
                ' Nothing is accepted here and simply drops the Jogo element from later output.
                Me.jogoField = value
                ' The event fires on every assignment, even when the new value equals the old one.
                ' Handlers and bound controls therefore run once per set, not once per actual
                ' change.
                Me.RaisePropertyChanged("Jogo")
            End Set
        End Property
        
        ''' <summary>
        ''' Each array becomes a wrapper element with one child per item, named after the item type.
        ''' For two actions that gives
        ''' &lt;AcaoJogo&gt;&lt;DBACAOJOGO&gt;…&lt;/DBACAOJOGO&gt;&lt;DBACAOJOGO&gt;…&lt;/DBACAOJOGO&gt;&lt;/AcaoJogo&gt;.
        ''' A Nothing array is left out, while an empty array still writes an empty
        ''' &lt;AcaoJogo/&gt;, so the two reach the service as different XML. Assigning a new array
        ''' raises PropertyChanged, but writing into its slots does not.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Order:=1)>  _
        Public Property AcaoJogo() As DBACAOJOGO()
            Get
                ' May return Nothing, both before any assignment and after reading XML that had no
                ' AcaoJogo element, so code that iterates it needs a Nothing check.
                Return Me.acaoJogoField
            End Get
            Set
                Me.acaoJogoField = value
                ' Raised after the field is updated, so a handler that reads AcaoJogo already sees
                ' the new array.
                Me.RaisePropertyChanged("AcaoJogo")
            End Set
        End Property
        
        ''' <summary>
        ''' Order 2 places this wrapper right after AcaoJogo and before EscalacaoJogo. Changing the
        ''' number moves the element in the output.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Order:=2)>  _
        Public Property EscalaOficial() As DBESCALAOFICIAL()
            Get
                Return Me.escalaOficialField
            End Get
            Set
                Me.escalaOficialField = value
                Me.RaisePropertyChanged("EscalaOficial")
            End Set
        End Property
        
        ''' <summary>
        ''' Element names are matched case-sensitively when XML is read back. A payload spelling
        ''' this escalacaoJogo would not fill the property, and XmlSerializer skips such an unknown
        ''' element rather than rejecting the document.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Order:=3)>  _
        Public Property EscalacaoJogo() As DBESCALACAOJOGO()
            Get
                Return Me.escalacaoJogoField
            End Get
            Set
                Me.escalacaoJogoField = value
                Me.RaisePropertyChanged("EscalacaoJogo")
            End Set
        End Property
        
        ''' <summary>
        ''' The XmlArray attribute gives no element name, so the wrapper takes the property name
        ''' EscalacaoProfissional.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Order:=4)>  _
        Public Property EscalacaoProfissional() As DBESCALACAOPROFISSIONAL()
            Get
                Return Me.escalacaoProfissionalField
            End Get
            Set
                Me.escalacaoProfissionalField = value
                Me.RaisePropertyChanged("EscalacaoProfissional")
            End Set
        End Property
        
        ''' <summary>
        ''' On read, the serializer collects the items and assigns a complete array through this
        ''' setter, since an array cannot grow in place. PropertyChanged for PedidoTempo therefore
        ''' follows that whole-array assignment rather than each item.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Order:=5)>  _
        Public Property PedidoTempo() As DBPEDIDOTEMPO()
            Get
                Return Me.pedidoTempoField
            End Get
            Set
                Me.pedidoTempoField = value
                Me.RaisePropertyChanged("PedidoTempo")
            End Set
        End Property
        
        ''' <summary>
        ''' An empty incoming ProtestoJogo wrapper reads back as a zero-length array, not Nothing,
        ''' mirroring how the two cases are written.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Order:=6)>  _
        Public Property ProtestoJogo() As DBPROTESTOJOGO()
            Get
                Return Me.protestoJogoField
            End Get
            Set
                Me.protestoJogoField = value
                Me.RaisePropertyChanged("ProtestoJogo")
            End Set
        End Property
        
        ''' <summary>
        ''' Order 7 is the last list written before the single Bordero element at 8.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Order:=7)>  _
        Public Property Substituicao() As DBSUBSTITUICAO()
            Get
                Return Me.substituicaoField
            End Get
            Set
                Me.substituicaoField = value
                Me.RaisePropertyChanged("Substituicao")
            End Set
        End Property
        
        ''' <summary>
        ''' Like Jogo, a single nested element. Nothing leaves it out of the XML while the
        ''' surrounding lists are still written.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=8)>  _
        Public Property Bordero() As DBBORDERO
            Get
                ' Returns Nothing until assigned. Unlike the arrays there is no empty form, so the
                ' element is either fully present or absent.
                Return Me.borderoField
            End Get
            Set
                Me.borderoField = value
                Me.RaisePropertyChanged("Bordero")
            End Set
        End Property
        
        ''' <summary>
        ''' Order 9 follows Bordero, so the root's lists are split into two runs around it: 1
        ''' through 7 before and 9 through 12 after.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Order:=9)>  _
        Public Property TitularPedidoTempo() As DBTITULARPEDIDOTEMPO()
            Get
                Return Me.titularPedidoTempoField
            End Get
            Set
                Me.titularPedidoTempoField = value
                Me.RaisePropertyChanged("TitularPedidoTempo")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlArrayAttribute(Order:=10)>  _
        Public Property Etapa() As DBETAPA()
            Get
                ' Reading a property never raises an event; only setters do.
                Return Me.etapaField
            End Get
            Set
                Me.etapaField = value
                Me.RaisePropertyChanged("Etapa")
            End Set
        End Property
        
        ''' <summary>
        ''' The setter never inspects the array's contents, so Nothing entries or duplicate items
        ''' pass through exactly as given.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Order:=11)>  _
        Public Property RedesignacaoLibero() As DBREDESIGNACAOLIBERO()
            Get
                Return Me.redesignacaoLiberoField
            End Get
            Set
                Me.redesignacaoLiberoField = value
                Me.RaisePropertyChanged("RedesignacaoLibero")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlArrayAttribute(Order:=12)>  _
        Public Property ProfissionalFiliado() As DBPROFISSIONALFILIADO()
            Get
                Return Me.profissionalFiliadoField
            End Get
            Set
                ' Members can be set in any sequence. Output position comes from each Order value,
                ' not from the order of the calls.
                Me.profissionalFiliadoField = value
                Me.RaisePropertyChanged("ProfissionalFiliado")
            End Set
        End Property
        
        ''' <summary>
        ''' Handlers run synchronously on whatever thread performs the set. Under binary
        ''' serialization the event's backing field is part of the object's state, so any subscriber
        ''' held there travels with the data.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' The name must match the public property name exactly, including case, or listeners bound
        ''' to that property never refresh. With no subscribers, RaiseEvent does nothing and raises
        ''' no error, so properties can be set before any binding is attached.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' Handlers run in subscription order. If one throws, later handlers are skipped and
            ' the exception leaves the setter after the field has already been assigned, so the
            ' new value stays stored.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Game header. The same Order rule as the root applies. Elements 0 through 53 go out in that
    ''' sequence, and an added property needs its own Order value so the existing positions stay
    ''' put.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class DBJOGO
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Until assigned, each field holds its type default: 0, False, Date.MinValue or Nothing.
        ''' Those defaults are what gets serialized for any property the caller never sets.
        ''' </summary>
        Private pKCODJOGOField As Integer
        
        ''' <summary>
        ''' Field declaration order happens to match the Order numbers below, but only the Order
        ''' values decide the output sequence.
        ''' </summary>
        Private cODCOMPETICAOField As Integer
        
        ''' <summary>
        ''' This is a reference type, so its default is Nothing, unlike the Integer neighbours whose
        ''' default is 0.
        ''' </summary>
        Private nUMJOGOField As String
        
        Private cODLOCALCOMPETICAOField As Integer
        
        Private iNDCANCELADOField As Boolean
        
        ''' <summary>
        ''' The default Date.MinValue has Kind Unspecified, which is why an unset date is written
        ''' without any offset suffix.
        ''' </summary>
        Private dATCTRINCLUSAOField As Date
        
        ''' <summary>
        ''' These two adjacent String fields back properties at Order 6 and 7. Each is omitted
        ''' independently when it is Nothing.
        ''' </summary>
        Private nOMCTRACESSOField As String
        
        Private nOMCTRPROCESSOField As String
        
        ''' <summary>
        ''' The A and B counters are independent fields. Setting one raises PropertyChanged only for
        ''' its own property name.
        ''' </summary>
        Private qTDPLACAREQUIPEAField As Integer
        
        Private qTDPLACAREQUIPEBField As Integer
        
        ''' <summary>
        ''' Date fields keep whatever DateTimeKind the caller assigned. Nothing here converts to Utc
        ''' or Local.
        ''' </summary>
        Private dATJOGOField As Date
        
        Private cODEQUIPEAField As Integer
        
        Private cODEQUIPEBField As Integer
        
        Private cODFEDERACAOField As Integer
        
        Private nOMARQUIVOSUMULAField As String
        
        Private dSCOBSERVACAOField As String
        
        Private dATDOWNLOADField As Date
        
        Private cODUSUARIODOWNLOADField As Integer
        
        Private cODUSUARIOVALIDACAOEQUIPEAField As Integer
        
        Private cODUSUARIOVALIDACAOEQUIPEBField As Integer
        
        Private cODUSUARIOVALIDACAOOFICIALField As Integer
        
        Private dATTERMINOField As Date
        
        Private iNDRELATORIOFISICOField As Boolean
        
        Private iNDJOGOINICIADOField As Boolean
        
        Private dATUPLOADField As Date
        
        Private cODUSUARIOUPLOADField As Integer
        
        Private nOMARQUIVORESUMOField As String
        
        Private nOMARQUIVOLANCEField As String
        
        Private iNDWOField As Boolean
        
        Private nOMEQUIPEAField As String
        
        Private nOMEQUIPEBField As String
        
        Private nUMCOLOCACAOAField As Integer
        
        Private nUMCOLOCACAOBField As Integer
        
        Private cODFASECOMPETICAOField As Integer
        
        Private nOMARQUIVOBORDEROField As String
        
        ''' <summary>
        ''' Kept as a String, so any text is accepted. Nothing omits CODVERSAO while the Integer
        ''' members around it are still written.
        ''' </summary>
        Private cODVERSAOField As String
        
        Private cODTIMESAIDAField As Integer
        
        Private iNDJOGOONLINEField As Boolean
        
        Private dSCRELATORIOASSISTENTEField As String
        
        Private dSCMOTIVOACRESCIMOSField As String
        
        Private nUMRODADAField As Integer
        
        Private cODUSUARIOSUMULAWEBField As Integer
        
        Private iMGUNIFORMEAField As String
        
        Private iMGUNIFORMEBField As String
        
        ''' <summary>
        ''' This is a second pair of A and B counters beside QTDPLACAREQUIPEA and QTDPLACAREQUIPEB.
        ''' The class never compares or links the two pairs.
        ''' </summary>
        Private qTDPLACARSITEAField As Integer
        
        Private qTDPLACARSITEBField As Integer
        
        Private cODVERSAOBORDEROField As String
        
        Private dATDOWNLOADBORDEROField As Date
        
        Private cODUSUARIODOWNLOADBORDEROField As Integer
        
        Private iNDIGNORAPONTUACAOField As Boolean
        
        Private dATUPLOADBORDEROField As Date
        
        Private cODUSUARIOUPLOADBORDEROField As Integer
        
        Private nOMARQUIVOPREVIABORDEROField As String
        
        ''' <summary>
        ''' This is the last field. Its property at Order 53 closes the element sequence.
        ''' </summary>
        Private cODCONFEDERACAOField As Integer
        
        ''' <summary>
        ''' Integer, Boolean and Date members have no companion Specified flags, so they are always
        ''' written and never omitted. An unset code goes out as 0 and an unset flag as false.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property PKCODJOGO() As Integer
            Get
                Return Me.pKCODJOGOField
            End Get
            Set
                ' Any Integer, including 0 or a negative number, is stored without a check and
                ' then announced.
                Me.pKCODJOGOField = value
                Me.RaisePropertyChanged("PKCODJOGO")
            End Set
        End Property
        
        ''' <summary>
        ''' On read, an empty CODCOMPETICAO element or non-numeric text cannot convert to Integer.
        ''' XmlSerializer reports that as an InvalidOperationException for the whole document, and a
        ''' value beyond the Integer range fails the same way.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property CODCOMPETICAO() As Integer
            Get
                Return Me.cODCOMPETICAOField
            End Get
            Set
                Me.cODCOMPETICAOField = value
                Me.RaisePropertyChanged("CODCOMPETICAO")
            End Set
        End Property
        
        ''' <summary>
        ''' String members follow the opposite rule to value types. Nothing omits the element
        ''' altogether, while an empty string writes an empty element.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
        Public Property NUMJOGO() As String
            Get
                Return Me.nUMJOGOField
            End Get
            Set
                Me.nUMJOGOField = value
                Me.RaisePropertyChanged("NUMJOGO")
            End Set
        End Property
        
        ''' <summary>
        ''' On read, a missing CODLOCALCOMPETICAO element leaves the field at 0 and never calls this
        ''' setter, so no PropertyChanged is raised for it.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
        Public Property CODLOCALCOMPETICAO() As Integer
            Get
                Return Me.cODLOCALCOMPETICAOField
            End Get
            Set
                Me.cODLOCALCOMPETICAOField = value
                Me.RaisePropertyChanged("CODLOCALCOMPETICAO")
            End Set
        End Property
        
        ''' <summary>
        ''' Booleans are written as the literals true and false. Because there is no Specified flag,
        ''' false cannot be told apart from "not set" in the output.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=4)>  _
        Public Property INDCANCELADO() As Boolean
            Get
                ' On read, the texts true, false, 1 and 0 are all accepted as Boolean values. Any
                ' other text fails deserialization of the whole document.
                Return Me.iNDCANCELADOField
            End Get
            Set
                Me.iNDCANCELADOField = value
                Me.RaisePropertyChanged("INDCANCELADO")
            End Set
        End Property
        
        ''' <summary>
        ''' Dates are written as xs:dateTime, with the suffix set by DateTimeKind. Utc gives "Z",
        ''' Local appends the machine's offset such as -03:00, and Unspecified appends nothing. The
        ''' same clock time can therefore reach the service as different instants. A Date never
        ''' assigned goes out as 0001-01-01T00:00:00.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=5)>  _
        Public Property DATCTRINCLUSAO() As Date
            Get
                Return Me.dATCTRINCLUSAOField
            End Get
            Set
                ' The value is stored together with its Kind. Reassigning the same clock time with
                ' a different Kind still counts as a set and changes the suffix that is
                ' serialized.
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
        
        ''' <summary>
        ''' The setter accepts any Integer, including negative values. No range or consistency check
        ''' against the other score fields is made here.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=8)>  _
        Public Property QTDPLACAREQUIPEA() As Integer
            Get
                Return Me.qTDPLACAREQUIPEAField
            End Get
            Set
                Me.qTDPLACAREQUIPEAField = value
                Me.RaisePropertyChanged("QTDPLACAREQUIPEA")
            End Set
        End Property
        
        ''' <summary>
        ''' Integers are written in invariant form, so 1000 goes out as 1000 with no group
        ''' separator, whatever the machine culture.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=9)>  _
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
        ''' On read, text that is not a valid xs:dateTime fails the whole document rather than
        ''' leaving this member at its default.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=10)>  _
        Public Property DATJOGO() As Date
            Get
                Return Me.dATJOGOField
            End Get
            Set
                Me.dATJOGOField = value
                Me.RaisePropertyChanged("DATJOGO")
            End Set
        End Property
        
        ''' <summary>
        ''' CODEQUIPEA and CODEQUIPEB are separate properties, and nothing in the class stops both
        ''' from holding the same value.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=11)>  _
        Public Property CODEQUIPEA() As Integer
            Get
                Return Me.cODEQUIPEAField
            End Get
            Set
                Me.cODEQUIPEAField = value
                Me.RaisePropertyChanged("CODEQUIPEA")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=12)>  _
        Public Property CODEQUIPEB() As Integer
            Get
                Return Me.cODEQUIPEBField
            End Get
            Set
                Me.cODEQUIPEBField = value
                Me.RaisePropertyChanged("CODEQUIPEB")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=13)>  _
        Public Property CODFEDERACAO() As Integer
            Get
                Return Me.cODFEDERACAOField
            End Get
            Set
                Me.cODFEDERACAOField = value
                Me.RaisePropertyChanged("CODFEDERACAO")
            End Set
        End Property
        
        ''' <summary>
        ''' Text is entity-escaped when written, so an ampersand or less-than sign in the value
        ''' reads back unchanged.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=14)>  _
        Public Property NOMARQUIVOSUMULA() As String
            Get
                Return Me.nOMARQUIVOSUMULAField
            End Get
            Set
                Me.nOMARQUIVOSUMULAField = value
                Me.RaisePropertyChanged("NOMARQUIVOSUMULA")
            End Set
        End Property
        
        ''' <summary>
        ''' The text goes out in full, with no length limit or trimming applied by this class.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=15)>  _
        Public Property DSCOBSERVACAO() As String
            Get
                Return Me.dSCOBSERVACAOField
            End Get
            Set
                Me.dSCOBSERVACAOField = value
                Me.RaisePropertyChanged("DSCOBSERVACAO")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=16)>  _
        Public Property DATDOWNLOAD() As Date
            Get
                Return Me.dATDOWNLOADField
            End Get
            Set
                Me.dATDOWNLOADField = value
                Me.RaisePropertyChanged("DATDOWNLOAD")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=17)>  _
        Public Property CODUSUARIODOWNLOAD() As Integer
            Get
                Return Me.cODUSUARIODOWNLOADField
            End Get
            Set
                Me.cODUSUARIODOWNLOADField = value
                Me.RaisePropertyChanged("CODUSUARIODOWNLOAD")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=18)>  _
        Public Property CODUSUARIOVALIDACAOEQUIPEA() As Integer
            Get
                Return Me.cODUSUARIOVALIDACAOEQUIPEAField
            End Get
            Set
                Me.cODUSUARIOVALIDACAOEQUIPEAField = value
                Me.RaisePropertyChanged("CODUSUARIOVALIDACAOEQUIPEA")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=19)>  _
        Public Property CODUSUARIOVALIDACAOEQUIPEB() As Integer
            Get
                Return Me.cODUSUARIOVALIDACAOEQUIPEBField
            End Get
            Set
                Me.cODUSUARIOVALIDACAOEQUIPEBField = value
                Me.RaisePropertyChanged("CODUSUARIOVALIDACAOEQUIPEB")
            End Set
        End Property
        
        ''' <summary>
        ''' This is the third CODUSUARIOVALIDACAO member, after Order 18 and 19. Each of the three
        ''' defaults to 0 and is set on its own.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=20)>  _
        Public Property CODUSUARIOVALIDACAOOFICIAL() As Integer
            Get
                Return Me.cODUSUARIOVALIDACAOOFICIALField
            End Get
            Set
                Me.cODUSUARIOVALIDACAOOFICIALField = value
                Me.RaisePropertyChanged("CODUSUARIOVALIDACAOOFICIAL")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=21)>  _
        Public Property DATTERMINO() As Date
            Get
                Return Me.dATTERMINOField
            End Get
            Set
                Me.dATTERMINOField = value
                Me.RaisePropertyChanged("DATTERMINO")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=22)>  _
        Public Property INDRELATORIOFISICO() As Boolean
            Get
                Return Me.iNDRELATORIOFISICOField
            End Get
            Set
                Me.iNDRELATORIOFISICOField = value
                Me.RaisePropertyChanged("INDRELATORIOFISICO")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=23)>  _
        Public Property INDJOGOINICIADO() As Boolean
            Get
                Return Me.iNDJOGOINICIADOField
            End Get
            Set
                ' Setting this flag updates no other member, and any related state must be set
                ' separately by the caller.
                Me.iNDJOGOINICIADOField = value
                Me.RaisePropertyChanged("INDJOGOINICIADO")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=24)>  _
        Public Property DATUPLOAD() As Date
            Get
                Return Me.dATUPLOADField
            End Get
            Set
                Me.dATUPLOADField = value
                Me.RaisePropertyChanged("DATUPLOAD")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=25)>  _
        Public Property CODUSUARIOUPLOAD() As Integer
            Get
                Return Me.cODUSUARIOUPLOADField
            End Get
            Set
                Me.cODUSUARIOUPLOADField = value
                Me.RaisePropertyChanged("CODUSUARIOUPLOAD")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=26)>  _
        Public Property NOMARQUIVORESUMO() As String
            Get
                Return Me.nOMARQUIVORESUMOField
            End Get
            Set
                Me.nOMARQUIVORESUMOField = value
                Me.RaisePropertyChanged("NOMARQUIVORESUMO")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=27)>  _
        Public Property NOMARQUIVOLANCE() As String
            Get
                Return Me.nOMARQUIVOLANCEField
            End Get
            Set
                Me.nOMARQUIVOLANCEField = value
                Me.RaisePropertyChanged("NOMARQUIVOLANCE")
            End Set
        End Property
        
        ''' <summary>
        ''' Order 28 sits between NOMARQUIVOLANCE and NOMEQUIPEA. Inserting a new property here
        ''' would mean renumbering every later Order, while appending at 54 keeps the existing
        ''' positions.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=28)>  _
        Public Property INDWO() As Boolean
            Get
                Return Me.iNDWOField
            End Get
            Set
                Me.iNDWOField = value
                Me.RaisePropertyChanged("INDWO")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=29)>  _
        Public Property NOMEQUIPEA() As String
            Get
                Return Me.nOMEQUIPEAField
            End Get
            Set
                Me.nOMEQUIPEAField = value
                Me.RaisePropertyChanged("NOMEQUIPEA")
            End Set
        End Property
        
        ''' <summary>
        ''' Leaving one of the two name properties as Nothing omits only that element, so NOMEQUIPEA
        ''' can be written while NOMEQUIPEB is absent.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=30)>  _
        Public Property NOMEQUIPEB() As String
            Get
                Return Me.nOMEQUIPEBField
            End Get
            Set
                Me.nOMEQUIPEBField = value
                Me.RaisePropertyChanged("NOMEQUIPEB")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=31)>  _
        Public Property NUMCOLOCACAOA() As Integer
            Get
                Return Me.nUMCOLOCACAOAField
            End Get
            Set
                Me.nUMCOLOCACAOAField = value
                Me.RaisePropertyChanged("NUMCOLOCACAOA")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=32)>  _
        Public Property NUMCOLOCACAOB() As Integer
            Get
                Return Me.nUMCOLOCACAOBField
            End Get
            Set
                Me.nUMCOLOCACAOBField = value
                Me.RaisePropertyChanged("NUMCOLOCACAOB")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=33)>  _
        Public Property CODFASECOMPETICAO() As Integer
            Get
                Return Me.cODFASECOMPETICAOField
            End Get
            Set
                Me.cODFASECOMPETICAOField = value
                Me.RaisePropertyChanged("CODFASECOMPETICAO")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=34)>  _
        Public Property NOMARQUIVOBORDERO() As String
            Get
                Return Me.nOMARQUIVOBORDEROField
            End Get
            Set
                Me.nOMARQUIVOBORDEROField = value
                Me.RaisePropertyChanged("NOMARQUIVOBORDERO")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=35)>  _
        Public Property CODVERSAO() As String
            Get
                Return Me.cODVERSAOField
            End Get
            Set
                Me.cODVERSAOField = value
                Me.RaisePropertyChanged("CODVERSAO")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=36)>  _
        Public Property CODTIMESAIDA() As Integer
            Get
                Return Me.cODTIMESAIDAField
            End Get
            Set
                Me.cODTIMESAIDAField = value
                Me.RaisePropertyChanged("CODTIMESAIDA")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=37)>  _
        Public Property INDJOGOONLINE() As Boolean
            Get
                Return Me.iNDJOGOONLINEField
            End Get
            Set
                Me.iNDJOGOONLINEField = value
                Me.RaisePropertyChanged("INDJOGOONLINE")
            End Set
        End Property
        
        ''' <summary>
        ''' The setter stores the text as given, without trimming or length checks.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=38)>  _
        Public Property DSCRELATORIOASSISTENTE() As String
            Get
                Return Me.dSCRELATORIOASSISTENTEField
            End Get
            Set
                Me.dSCRELATORIOASSISTENTEField = value
                Me.RaisePropertyChanged("DSCRELATORIOASSISTENTE")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=39)>  _
        Public Property DSCMOTIVOACRESCIMOS() As String
            Get
                Return Me.dSCMOTIVOACRESCIMOSField
            End Get
            Set
                Me.dSCMOTIVOACRESCIMOSField = value
                Me.RaisePropertyChanged("DSCMOTIVOACRESCIMOS")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=40)>  _
        Public Property NUMRODADA() As Integer
            Get
                Return Me.nUMRODADAField
            End Get
            Set
                Me.nUMRODADAField = value
                Me.RaisePropertyChanged("NUMRODADA")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=41)>  _
        Public Property CODUSUARIOSUMULAWEB() As Integer
            Get
                Return Me.cODUSUARIOSUMULAWEBField
            End Get
            Set
                Me.cODUSUARIOSUMULAWEBField = value
                Me.RaisePropertyChanged("CODUSUARIOSUMULAWEB")
            End Set
        End Property
        
        ''' <summary>
        ''' This holds text like any other String member. No decoding or size check happens when it
        ''' is set.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=42)>  _
        Public Property IMGUNIFORMEA() As String
            Get
                Return Me.iMGUNIFORMEAField
            End Get
            Set
                Me.iMGUNIFORMEAField = value
                Me.RaisePropertyChanged("IMGUNIFORMEA")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=43)>  _
        Public Property IMGUNIFORMEB() As String
            Get
                Return Me.iMGUNIFORMEBField
            End Get
            Set
                Me.iMGUNIFORMEBField = value
                Me.RaisePropertyChanged("IMGUNIFORMEB")
            End Set
        End Property
        
        ''' <summary>
        ''' Paired with QTDPLACARSITEB at Order 45, so the two are written back to back.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=44)>  _
        Public Property QTDPLACARSITEA() As Integer
            Get
                Return Me.qTDPLACARSITEAField
            End Get
            Set
                Me.qTDPLACARSITEAField = value
                Me.RaisePropertyChanged("QTDPLACARSITEA")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=45)>  _
        Public Property QTDPLACARSITEB() As Integer
            Get
                Return Me.qTDPLACARSITEBField
            End Get
            Set
                Me.qTDPLACARSITEBField = value
                Me.RaisePropertyChanged("QTDPLACARSITEB")
            End Set
        End Property
        
        ''' <summary>
        ''' This version string is independent of CODVERSAO at Order 35, and the two may hold
        ''' different values.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=46)>  _
        Public Property CODVERSAOBORDERO() As String
            Get
                Return Me.cODVERSAOBORDEROField
            End Get
            Set
                Me.cODVERSAOBORDEROField = value
                Me.RaisePropertyChanged("CODVERSAOBORDERO")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=47)>  _
        Public Property DATDOWNLOADBORDERO() As Date
            Get
                Return Me.dATDOWNLOADBORDEROField
            End Get
            Set
                Me.dATDOWNLOADBORDEROField = value
                Me.RaisePropertyChanged("DATDOWNLOADBORDERO")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=48)>  _
        Public Property CODUSUARIODOWNLOADBORDERO() As Integer
            Get
                Return Me.cODUSUARIODOWNLOADBORDEROField
            End Get
            Set
                Me.cODUSUARIODOWNLOADBORDEROField = value
                Me.RaisePropertyChanged("CODUSUARIODOWNLOADBORDERO")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=49)>  _
        Public Property INDIGNORAPONTUACAO() As Boolean
            Get
                Return Me.iNDIGNORAPONTUACAOField
            End Get
            Set
                Me.iNDIGNORAPONTUACAOField = value
                Me.RaisePropertyChanged("INDIGNORAPONTUACAO")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=50)>  _
        Public Property DATUPLOADBORDERO() As Date
            Get
                Return Me.dATUPLOADBORDEROField
            End Get
            Set
                Me.dATUPLOADBORDEROField = value
                Me.RaisePropertyChanged("DATUPLOADBORDERO")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=51)>  _
        Public Property CODUSUARIOUPLOADBORDERO() As Integer
            Get
                Return Me.cODUSUARIOUPLOADBORDEROField
            End Get
            Set
                Me.cODUSUARIOUPLOADBORDEROField = value
                Me.RaisePropertyChanged("CODUSUARIOUPLOADBORDERO")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=52)>  _
        Public Property NOMARQUIVOPREVIABORDERO() As String
            Get
                Return Me.nOMARQUIVOPREVIABORDEROField
            End Get
            Set
                Me.nOMARQUIVOPREVIABORDEROField = value
                Me.RaisePropertyChanged("NOMARQUIVOPREVIABORDERO")
            End Set
        End Property
        
        ''' <summary>
        ''' This is the highest Order in DBJOGO. A property added later needs 54 or above so it is
        ''' appended after this one.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=53)>  _
        Public Property CODCONFEDERACAO() As Integer
            Get
                Return Me.cODCONFEDERACAOField
            End Get
            Set
                Me.cODCONFEDERACAOField = value
                Me.RaisePropertyChanged("CODCONFEDERACAO")
            End Set
        End Property
        
        ''' <summary>
        ''' Subscribers receive this DBJOGO as the sender. A change here is not forwarded to any
        ''' dbIntegracaoCalroLix that holds the object as Jogo.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Protected, so a derived class can raise notifications for its own added properties
        ''' through the same event, passing the exact property name.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' A handler that throws propagates out of the calling setter after its field has
            ' already been assigned, just as on the root.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
End Namespace
