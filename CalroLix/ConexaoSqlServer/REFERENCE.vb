' Holds data records that XmlSerializer reads and writes, and each record notifies listeners when
' a property changes. dbIntegracaoEBordero is the aggregate: it carries one Jogo object, one
' Bordero object and eleven arrays of records, and one of those arrays has the DBESCALAOFICIAL
' type defined below. DBPROFISSIONALFILIADO stands apart, because no property of the aggregate
' uses it. Every class follows the same pattern: a private backing field, a public property whose
' Order attribute fixes its place in the XML, and a setter that stores the value and then raises
' PropertyChanged through that class's own RaisePropertyChanged. No state is shared between
' classes or instances.
Imports System.ComponentModel
Imports System.Xml.Serialization

Namespace ConexaoSqlServer
    
    ''' <summary>
    ''' This is the root aggregate of the group. It declares no constructor, so VB supplies the
    ''' public parameterless one that XmlSerializer needs to create instances when reading. Adding
    ''' only a constructor with parameters would therefore break deserialization. Its properties
    ''' serialize in Order 0 to 12. The first two elements are the single Jogo and Bordero objects,
    ''' and the other eleven are wrapped arrays.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class dbIntegracaoEBordero
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Backing store for Jogo, which is Nothing until it is assigned. While it is Nothing,
        ''' XmlSerializer writes no Jogo element, and on reading a missing Jogo element leaves it
        ''' Nothing.
        ''' </summary>
        Private jogoField As DBJOGO
        
        ''' <summary>
        ''' Like jogoField, this holds a single object rather than an array, so it serializes as one
        ''' Bordero element and not as a wrapper with children.
        ''' </summary>
        Private borderoField As DBBORDEROFUTEBOL
        
        ''' <summary>
        ''' Array fields start as Nothing. XmlSerializer omits the wrapper element for a Nothing
        ''' array but writes an empty wrapper for a zero-length one. When reading, a missing wrapper
        ''' leaves the field Nothing, while an empty wrapper yields a zero-length array, so callers
        ''' must handle both cases.
        ''' </summary>
        Private oficialField() As DBOFICIAL
        
        Private taxaArbitragemField() As DBTAXAARBITRAGEM
        
        ''' <summary>
        ''' The element type here is DBESCALAOFICIAL, the only element type of this aggregate whose
        ''' fields are laid out in this file.
        ''' </summary>
        Private escalaOficialField() As DBESCALAOFICIAL
        
        Private borderoSetorField() As DBBORDEROSETOR
        
        Private grupoReceitaField() As DBGRUPORECEITA
        
        Private tipoDespesaBorderoField() As DBTIPODESPESABORDERO
        
        Private borderoDespesaField() As DBBORDERODESPESA
        
        Private rodapeBorderoField() As DBRODAPEBORDERO
        
        Private declaracaoINSSField() As DBDECLARACAOINSS
        
        Private itemTransporteField() As DBITEMTRANSPORTE
        
        Private somaImpressaoGrupoReceitaField() As DBSOMAIMPRESSAOGRUPORECEITA
        
        ''' <summary>
        ''' Every property setter in this class raises this event. Data-binding consumers subscribe
        ''' to it through INotifyPropertyChanged, and it carries only the property name.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property Jogo() As DBJOGO
            Get
                Return Me.jogoField
            End Get
            Set
                ' The field is updated before the notification, so a handler that reads Jogo
                ' inside the event already sees the new value.
                Me.jogoField = value
                ' Notification happens on every assignment, even when the new value equals the old
                ' one. Assigning the same object again therefore still reaches subscribers.
                Me.RaisePropertyChanged("Jogo")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property Bordero() As DBBORDEROFUTEBOL
            Get
                Return Me.borderoField
            End Get
            Set
                Me.borderoField = value
                ' The string must match the property name exactly, because binding frameworks find
                ' the property by this text. If Bordero is renamed without changing this literal,
                ' bound views stop refreshing.
                Me.RaisePropertyChanged("Bordero")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayAttribute(Order:=2)>  _
        Public Property Oficial() As DBOFICIAL()
            Get
                ' With XmlArray and no XmlArrayItem, the array is written as an Oficial wrapper
                ' whose children are named after the item type. For example, a two-item array
                ' becomes an Oficial element holding two DBOFICIAL elements.
                Return Me.oficialField
            End Get
            Set
                ' The setter keeps the caller's array reference as it is. Writes into the array's
                ' elements never pass through this setter and raise no notification; only
                ' replacing the whole array does.
                Me.oficialField = value
                Me.RaisePropertyChanged("Oficial")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayAttribute(Order:=3)>  _
        Public Property TaxaArbitragem() As DBTAXAARBITRAGEM()
            Get
                Return Me.taxaArbitragemField
            End Get
            Set
                Me.taxaArbitragemField = value
                Me.RaisePropertyChanged("TaxaArbitragem")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayAttribute(Order:=4)>  _
        Public Property EscalaOficial() As DBESCALAOFICIAL()
            Get
                ' Order 4 places EscalaOficial after TaxaArbitragem and before BorderoSetor. Once
                ' any member of a class sets Order, XmlSerializer requires Order on every
                ' serialized member of that class. Any property added here needs its own number,
                ' and renumbering changes the element sequence that readers of the XML see.
                Return Me.escalaOficialField
            End Get
            Set
                Me.escalaOficialField = value
                Me.RaisePropertyChanged("EscalaOficial")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayAttribute(Order:=5)>  _
        Public Property BorderoSetor() As DBBORDEROSETOR()
            Get
                ' BorderoSetor follows EscalaOficial at Order 5. A reader that validates the
                ' sequence rejects documents where the two wrappers appear in the other order.
                Return Me.borderoSetorField
            End Get
            Set
                Me.borderoSetorField = value
                Me.RaisePropertyChanged("BorderoSetor")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayAttribute(Order:=6)>  _
        Public Property GrupoReceita() As DBGRUPORECEITA()
            Get
                ' GrupoReceita is a separate wrapper at Order 6. Nothing in this class relates it
                ' to the SomaImpressaoGrupoReceita array at Order 12, so any consistency between
                ' the two is left to the code that fills them.
                Return Me.grupoReceitaField
            End Get
            Set
                Me.grupoReceitaField = value
                Me.RaisePropertyChanged("GrupoReceita")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayAttribute(Order:=7)>  _
        Public Property TipoDespesaBordero() As DBTIPODESPESABORDERO()
            Get
                ' TipoDespesaBordero at Order 7 is written before BorderoDespesa at Order 8.
                ' Neither setter checks the other array, so either can be Nothing or empty on its
                ' own.
                Return Me.tipoDespesaBorderoField
            End Get
            Set
                Me.tipoDespesaBorderoField = value
                Me.RaisePropertyChanged("TipoDespesaBordero")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayAttribute(Order:=8)>  _
        Public Property BorderoDespesa() As DBBORDERODESPESA()
            Get
                Return Me.borderoDespesaField
            End Get
            Set
                Me.borderoDespesaField = value
                Me.RaisePropertyChanged("BorderoDespesa")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayAttribute(Order:=9)>  _
        Public Property RodapeBordero() As DBRODAPEBORDERO()
            Get
                ' RodapeBordero at Order 9 is serialized after both expense arrays, whatever order
                ' the setters were called in. Assignment order never affects the XML, only the
                ' Order numbers do.
                Return Me.rodapeBorderoField
            End Get
            Set
                Me.rodapeBorderoField = value
                Me.RaisePropertyChanged("RodapeBordero")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayAttribute(Order:=10)>  _
        Public Property DeclaracaoINSS() As DBDECLARACAOINSS()
            Get
                ' Element names keep the property's casing, so this array appears as
                ' DeclaracaoINSS in the XML. XML names are case-sensitive, and a reader expecting
                ' a different casing would not match it.
                Return Me.declaracaoINSSField
            End Get
            Set
                Me.declaracaoINSSField = value
                Me.RaisePropertyChanged("DeclaracaoINSS")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayAttribute(Order:=11)>  _
        Public Property ItemTransporte() As DBITEMTRANSPORTE()
            Get
                ' ItemTransporte at Order 11 uses the same wrapper-and-item layout as the other
                ' arrays. Its items are named after the DBITEMTRANSPORTE type.
                Return Me.itemTransporteField
            End Get
            Set
                Me.itemTransporteField = value
                Me.RaisePropertyChanged("ItemTransporte")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayAttribute(Order:=12)>  _
        Public Property SomaImpressaoGrupoReceita() As DBSOMAIMPRESSAOGRUPORECEITA()
            Get
                ' Order 12 is the highest in this class, so SomaImpressaoGrupoReceita is written
                ' last whenever it is present. A member appended after it would take Order 13.
                Return Me.somaImpressaoGrupoReceitaField
            End Get
            Set
                Me.somaImpressaoGrupoReceitaField = value
                Me.RaisePropertyChanged("SomaImpressaoGrupoReceita")
            End Set
        End Property
        
        ''' <summary>
        ''' This method is protected, so subclasses can raise notifications for their own
        ''' properties. Each class below declares its own copy instead of sharing a base class, so
        ''' changes to notification behaviour must be repeated in each one.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' RaiseEvent does nothing when no handler is attached, so setters cost little on
            ' instances nobody observes. The sender is this instance, and the arguments carry only
            ' the property name, never the old or new value.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class DBESCALAOFICIAL
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Integer fields default to 0 and are always written, because a value type has no Nothing
        ''' state for XmlSerializer to omit. A record whose key was never set therefore serializes
        ''' with PKCODESCALAOFICIAL as 0, which cannot be told apart from an explicit 0.
        ''' </summary>
        Private pKCODESCALAOFICIALField As Integer
        
        ''' <summary>
        ''' No code in this class ties CODOFICIAL, CODESCALAARBITRAGEM or CODFUNCAOOFICIAL to any
        ''' other record. They carry whatever Integer was assigned, including 0 or negative values.
        ''' </summary>
        Private cODOFICIALField As Integer
        
        Private cODESCALAARBITRAGEMField As Integer
        
        Private cODFUNCAOOFICIALField As Integer
        
        ''' <summary>
        ''' Date fields start at Date.MinValue and are written as xs:dateTime even when unset. An
        ''' unset date therefore reaches the other side as the minimum date instead of being absent.
        ''' </summary>
        Private dATCTRINCLUSAOField As Date
        
        ''' <summary>
        ''' String fields start as Nothing and are left out of the XML while Nothing. An empty
        ''' string, by contrast, is written as an empty element, and on reading it comes back as an
        ''' empty string.
        ''' </summary>
        Private nOMCTRACESSOField As String
        
        Private nOMCTRPROCESSOField As String
        
        ''' <summary>
        ''' The backing field and the property are both spelled in lowercase, unlike every other
        ''' member of this class.
        ''' </summary>
        Private indpresenteField As Boolean
        
        Private dATCHAMADAField As Date
        
        Private nUMFOLHABORDEROField As Integer
        
        ''' <summary>
        ''' Boolean flags default to False and, like the integers, are always written, so a reader
        ''' cannot tell an unset flag from an explicit False.
        ''' </summary>
        Private iNDREMOVIDOField As Boolean
        
        Private iNDAVISOENVIADOField As Boolean
        
        Private iNDRELATORIOPREENCHIMENTOBORDEROField As Boolean
        
        Private dSCTIPOJOGOField As String
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property PKCODESCALAOFICIAL() As Integer
            Get
                Return Me.pKCODESCALAOFICIALField
            End Get
            Set
                Me.pKCODESCALAOFICIALField = value
                Me.RaisePropertyChanged("PKCODESCALAOFICIAL")
            End Set
        End Property
        
        '''<remarks/>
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
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
        Public Property CODESCALAARBITRAGEM() As Integer
            Get
                Return Me.cODESCALAARBITRAGEMField
            End Get
            Set
                Me.cODESCALAARBITRAGEMField = value
                Me.RaisePropertyChanged("CODESCALAARBITRAGEM")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
        Public Property CODFUNCAOOFICIAL() As Integer
            Get
                Return Me.cODFUNCAOOFICIALField
            End Get
            Set
                Me.cODFUNCAOOFICIALField = value
                Me.RaisePropertyChanged("CODFUNCAOOFICIAL")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=4)>  _
        Public Property DATCTRINCLUSAO() As Date
            Get
                ' When reading, element text that is not a valid xs:dateTime makes XmlSerializer
                ' throw. A missing DATCTRINCLUSAO element leaves the default minimum date.
                Return Me.dATCTRINCLUSAOField
            End Get
            Set
                Me.dATCTRINCLUSAOField = value
                Me.RaisePropertyChanged("DATCTRINCLUSAO")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=5)>  _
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
        <System.Xml.Serialization.XmlElementAttribute(Order:=6)>  _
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
        <System.Xml.Serialization.XmlElementAttribute(Order:=7)>  _
        Public Property indpresente() As Boolean
            Get
                ' The element name comes from the property name, so this member reads and writes a
                ' lowercase element, unlike its neighbours. Renaming the property to match them
                ' would change the name in the XML and stop existing documents from mapping onto
                ' it.
                Return Me.indpresenteField
            End Get
            Set
                Me.indpresenteField = value
                Me.RaisePropertyChanged("indpresente")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=8)>  _
        Public Property DATCHAMADA() As Date
            Get
                ' DATCHAMADA is independent of indpresente. Setting one does not set or clear the
                ' other, so a record can carry a call date with indpresente False.
                Return Me.dATCHAMADAField
            End Get
            Set
                Me.dATCHAMADAField = value
                Me.RaisePropertyChanged("DATCHAMADA")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=9)>  _
        Public Property NUMFOLHABORDERO() As Integer
            Get
                ' Element text for NUMFOLHABORDERO must parse as xs:int. A value outside Int32
                ' range, or one containing non-digits, makes deserialization fail instead of being
                ' truncated.
                Return Me.nUMFOLHABORDEROField
            End Get
            Set
                Me.nUMFOLHABORDEROField = value
                Me.RaisePropertyChanged("NUMFOLHABORDERO")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=10)>  _
        Public Property INDREMOVIDO() As Boolean
            Get
                ' Removal is expressed only through this flag. Nothing here leaves a record out of
                ' serialization when INDREMOVIDO is True, so filtering removed entries is up to
                ' the code that reads the data.
                Return Me.iNDREMOVIDOField
            End Get
            Set
                Me.iNDREMOVIDOField = value
                Me.RaisePropertyChanged("INDREMOVIDO")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=11)>  _
        Public Property INDAVISOENVIADO() As Boolean
            Get
                Return Me.iNDAVISOENVIADOField
            End Get
            Set
                Me.iNDAVISOENVIADOField = value
                Me.RaisePropertyChanged("INDAVISOENVIADO")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=12)>  _
        Public Property INDRELATORIOPREENCHIMENTOBORDERO() As Boolean
            Get
                Return Me.iNDRELATORIOPREENCHIMENTOBORDEROField
            End Get
            Set
                Me.iNDRELATORIOPREENCHIMENTOBORDEROField = value
                Me.RaisePropertyChanged("INDRELATORIOPREENCHIMENTOBORDERO")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=13)>  _
        Public Property DSCTIPOJOGO() As String
            Get
                ' DSCTIPOJOGO has Order 13, the last of the fourteen members, so it closes each
                ' DBESCALAOFICIAL element whenever it is not Nothing.
                Return Me.dSCTIPOJOGOField
            End Get
            Set
                Me.dSCTIPOJOGOField = value
                Me.RaisePropertyChanged("DSCTIPOJOGO")
            End Set
        End Property
        
        ''' <summary>
        ''' This is a private copy of the same notification helper as in dbIntegracaoEBordero. A
        ''' handler attached to one object never hears changes made to the other.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class DBPROFISSIONALFILIADO
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' This is the largest record in the file, with Order numbers from 0 to 37. No property of
        ''' dbIntegracaoEBordero has this type, so putting it into that aggregate's XML would need a
        ''' new member there with its own Order.
        ''' </summary>
        Private pKCODPROFISSIONALFILIADOField As Integer
        
        Private cODFILIADOField As Integer
        
        Private nOMPROFISSIONALFILIADOField As String
        
        Private cODFUNCAOTECNICAField As Integer
        
        Private dSCENDERECOField As String
        
        ''' <summary>
        ''' Both registration numbers are held as text, so leading zeros and punctuation survive a
        ''' round trip unchanged. NUMREGISTROFEDERACAO further down is an Integer and keeps neither.
        ''' </summary>
        Private nUMREGISTROCONFEDERACAOField As String
        
        Private nUMREGISTROPROFISSIONALField As String
        
        ''' <summary>
        ''' The birth date follows the same rule as the other Date fields: when unset it is written
        ''' as Date.MinValue, never omitted.
        ''' </summary>
        Private dATNASCIMENTOField As Date
        
        Private dATCTRINCLUSAOField As Date
        
        Private nUMIDENTIDADEField As String
        
        Private nOMCTRACESSOField As String
        
        Private nOMCTRPROCESSOField As String
        
        Private dSCNACIONALIDADEField As String
        
        Private dSCNATURALIDADEField As String
        
        Private nUMTELEFONEField As String
        
        Private eNDEMAILField As String
        
        Private nOMCIDADEField As String
        
        Private dSCCOMPLEMENTOField As String
        
        Private sGLUFField As String
        
        Private cODCEPField As String
        
        ''' <summary>
        ''' The photo is carried as a String. No encoding or decoding happens here, so whatever form
        ''' the caller stores must survive as XML character data.
        ''' </summary>
        Private iMGFOTOField As String
        
        Private nOMAPELIDOPROFISSIONALFILIADOField As String
        
        ''' <summary>
        ''' INDATIVO, INDREVALIDACAO and INDDELETADO are independent Booleans with no rule linking
        ''' them. As far as this class is concerned, a record can be both INDATIVO and INDDELETADO
        ''' True.
        ''' </summary>
        Private iNDATIVOField As Boolean
        
        ''' <summary>
        ''' As text, the CPF keeps any leading zeros and formatting characters exactly as the caller
        ''' supplied them. No check digit or format is validated.
        ''' </summary>
        Private nUMCPFField As String
        
        ''' <summary>
        ''' CODEXTERNO defaults to 0 and is always written, so a record with no external code still
        ''' sends a 0 in this element.
        ''' </summary>
        Private cODEXTERNOField As Integer
        
        Private dSCNIVELENTBField As String
        
        Private nUMCARTEIRAENTBField As String
        
        Private dATINICIOTREINADORField As Date
        
        Private nUMTELEFONEALTERNATIVOField As String
        
        ''' <summary>
        ''' This is an Integer while the confederation number is a String. Its element text must
        ''' therefore parse as xs:int, and a value with letters or separators makes deserialization
        ''' throw.
        ''' </summary>
        Private nUMREGISTROFEDERACAOField As Integer
        
        Private iNDMASCULINOField As Boolean
        
        Private nOMPAIField As String
        
        Private nOMMAEField As String
        
        Private nUMCELULARField As String
        
        Private cODLOCALIDADEField As Integer
        
        Private iNDREVALIDACAOField As Boolean
        
        ''' <summary>
        ''' DATREVALIDACAO is not tied to INDREVALIDACAO. When the flag is False and the date was
        ''' never set, the record still carries Date.MinValue in this element.
        ''' </summary>
        Private dATREVALIDACAOField As Date
        
        Private iNDDELETADOField As Boolean
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property PKCODPROFISSIONALFILIADO() As Integer
            Get
                Return Me.pKCODPROFISSIONALFILIADOField
            End Get
            Set
                Me.pKCODPROFISSIONALFILIADOField = value
                Me.RaisePropertyChanged("PKCODPROFISSIONALFILIADO")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property CODFILIADO() As Integer
            Get
                Return Me.cODFILIADOField
            End Get
            Set
                Me.cODFILIADOField = value
                Me.RaisePropertyChanged("CODFILIADO")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
        Public Property NOMPROFISSIONALFILIADO() As String
            Get
                ' The name is stored as given, with no trimming or length limit. An empty string
                ' and Nothing produce different XML, as described for the string fields above.
                Return Me.nOMPROFISSIONALFILIADOField
            End Get
            Set
                Me.nOMPROFISSIONALFILIADOField = value
                Me.RaisePropertyChanged("NOMPROFISSIONALFILIADO")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
        Public Property CODFUNCAOTECNICA() As Integer
            Get
                Return Me.cODFUNCAOTECNICAField
            End Get
            Set
                Me.cODFUNCAOTECNICAField = value
                Me.RaisePropertyChanged("CODFUNCAOTECNICA")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=4)>  _
        Public Property DSCENDERECO() As String
            Get
                Return Me.dSCENDERECOField
            End Get
            Set
                Me.dSCENDERECOField = value
                Me.RaisePropertyChanged("DSCENDERECO")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=5)>  _
        Public Property NUMREGISTROCONFEDERACAO() As String
            Get
                Return Me.nUMREGISTROCONFEDERACAOField
            End Get
            Set
                Me.nUMREGISTROCONFEDERACAOField = value
                Me.RaisePropertyChanged("NUMREGISTROCONFEDERACAO")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=6)>  _
        Public Property NUMREGISTROPROFISSIONAL() As String
            Get
                Return Me.nUMREGISTROPROFISSIONALField
            End Get
            Set
                Me.nUMREGISTROPROFISSIONALField = value
                Me.RaisePropertyChanged("NUMREGISTROPROFISSIONAL")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=7)>  _
        Public Property DATNASCIMENTO() As Date
            Get
                Return Me.dATNASCIMENTOField
            End Get
            Set
                Me.dATNASCIMENTOField = value
                Me.RaisePropertyChanged("DATNASCIMENTO")
            End Set
        End Property
        
        '''<remarks/>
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
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=9)>  _
        Public Property NUMIDENTIDADE() As String
            Get
                Return Me.nUMIDENTIDADEField
            End Get
            Set
                Me.nUMIDENTIDADEField = value
                Me.RaisePropertyChanged("NUMIDENTIDADE")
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
        Public Property DSCNACIONALIDADE() As String
            Get
                Return Me.dSCNACIONALIDADEField
            End Get
            Set
                Me.dSCNACIONALIDADEField = value
                Me.RaisePropertyChanged("DSCNACIONALIDADE")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=13)>  _
        Public Property DSCNATURALIDADE() As String
            Get
                Return Me.dSCNATURALIDADEField
            End Get
            Set
                Me.dSCNATURALIDADEField = value
                Me.RaisePropertyChanged("DSCNATURALIDADE")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=14)>  _
        Public Property NUMTELEFONE() As String
            Get
                Return Me.nUMTELEFONEField
            End Get
            Set
                Me.nUMTELEFONEField = value
                Me.RaisePropertyChanged("NUMTELEFONE")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=15)>  _
        Public Property ENDEMAIL() As String
            Get
                Return Me.eNDEMAILField
            End Get
            Set
                Me.eNDEMAILField = value
                Me.RaisePropertyChanged("ENDEMAIL")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=16)>  _
        Public Property NOMCIDADE() As String
            Get
                Return Me.nOMCIDADEField
            End Get
            Set
                Me.nOMCIDADEField = value
                Me.RaisePropertyChanged("NOMCIDADE")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=17)>  _
        Public Property DSCCOMPLEMENTO() As String
            Get
                Return Me.dSCCOMPLEMENTOField
            End Get
            Set
                Me.dSCCOMPLEMENTOField = value
                Me.RaisePropertyChanged("DSCCOMPLEMENTO")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=18)>  _
        Public Property SGLUF() As String
            Get
                Return Me.sGLUFField
            End Get
            Set
                Me.sGLUFField = value
                Me.RaisePropertyChanged("SGLUF")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=19)>  _
        Public Property CODCEP() As String
            Get
                Return Me.cODCEPField
            End Get
            Set
                Me.cODCEPField = value
                Me.RaisePropertyChanged("CODCEP")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=20)>  _
        Public Property IMGFOTO() As String
            Get
                ' The getter returns the stored string as it is, so a large photo travels in full
                ' with every serialization of the record.
                Return Me.iMGFOTOField
            End Get
            Set
                Me.iMGFOTOField = value
                Me.RaisePropertyChanged("IMGFOTO")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=21)>  _
        Public Property NOMAPELIDOPROFISSIONALFILIADO() As String
            Get
                Return Me.nOMAPELIDOPROFISSIONALFILIADOField
            End Get
            Set
                Me.nOMAPELIDOPROFISSIONALFILIADOField = value
                Me.RaisePropertyChanged("NOMAPELIDOPROFISSIONALFILIADO")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=22)>  _
        Public Property INDATIVO() As Boolean
            Get
                Return Me.iNDATIVOField
            End Get
            Set
                Me.iNDATIVOField = value
                Me.RaisePropertyChanged("INDATIVO")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=23)>  _
        Public Property NUMCPF() As String
            Get
                Return Me.nUMCPFField
            End Get
            Set
                Me.nUMCPFField = value
                Me.RaisePropertyChanged("NUMCPF")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=24)>  _
        Public Property CODEXTERNO() As Integer
            Get
                ' Like the other Integer members, CODEXTERNO is written even when it was never
                ' assigned. A round trip therefore turns an absent code into an explicit 0.
                Return Me.cODEXTERNOField
            End Get
            Set
                Me.cODEXTERNOField = value
                Me.RaisePropertyChanged("CODEXTERNO")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=25)>  _
        Public Property DSCNIVELENTB() As String
            Get
                Return Me.dSCNIVELENTBField
            End Get
            Set
                Me.dSCNIVELENTBField = value
                Me.RaisePropertyChanged("DSCNIVELENTB")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=26)>  _
        Public Property NUMCARTEIRAENTB() As String
            Get
                Return Me.nUMCARTEIRAENTBField
            End Get
            Set
                Me.nUMCARTEIRAENTBField = value
                Me.RaisePropertyChanged("NUMCARTEIRAENTB")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=27)>  _
        Public Property DATINICIOTREINADOR() As Date
            Get
                Return Me.dATINICIOTREINADORField
            End Get
            Set
                Me.dATINICIOTREINADORField = value
                Me.RaisePropertyChanged("DATINICIOTREINADOR")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=28)>  _
        Public Property NUMTELEFONEALTERNATIVO() As String
            Get
                Return Me.nUMTELEFONEALTERNATIVOField
            End Get
            Set
                Me.nUMTELEFONEALTERNATIVOField = value
                Me.RaisePropertyChanged("NUMTELEFONEALTERNATIVO")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=29)>  _
        Public Property NUMREGISTROFEDERACAO() As Integer
            Get
                ' Reading an empty NUMREGISTROFEDERACAO element fails, because an empty string is
                ' not a valid xs:int.
                Return Me.nUMREGISTROFEDERACAOField
            End Get
            Set
                Me.nUMREGISTROFEDERACAOField = value
                Me.RaisePropertyChanged("NUMREGISTROFEDERACAO")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=30)>  _
        Public Property INDMASCULINO() As Boolean
            Get
                Return Me.iNDMASCULINOField
            End Get
            Set
                Me.iNDMASCULINOField = value
                Me.RaisePropertyChanged("INDMASCULINO")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=31)>  _
        Public Property NOMPAI() As String
            Get
                Return Me.nOMPAIField
            End Get
            Set
                Me.nOMPAIField = value
                Me.RaisePropertyChanged("NOMPAI")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=32)>  _
        Public Property NOMMAE() As String
            Get
                Return Me.nOMMAEField
            End Get
            Set
                Me.nOMMAEField = value
                Me.RaisePropertyChanged("NOMMAE")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=33)>  _
        Public Property NUMCELULAR() As String
            Get
                Return Me.nUMCELULARField
            End Get
            Set
                Me.nUMCELULARField = value
                Me.RaisePropertyChanged("NUMCELULAR")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=34)>  _
        Public Property CODLOCALIDADE() As Integer
            Get
                Return Me.cODLOCALIDADEField
            End Get
            Set
                Me.cODLOCALIDADEField = value
                Me.RaisePropertyChanged("CODLOCALIDADE")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=35)>  _
        Public Property INDREVALIDACAO() As Boolean
            Get
                Return Me.iNDREVALIDACAOField
            End Get
            Set
                Me.iNDREVALIDACAOField = value
                Me.RaisePropertyChanged("INDREVALIDACAO")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=36)>  _
        Public Property DATREVALIDACAO() As Date
            Get
                Return Me.dATREVALIDACAOField
            End Get
            Set
                Me.dATREVALIDACAOField = value
                Me.RaisePropertyChanged("DATREVALIDACAO")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=37)>  _
        Public Property INDDELETADO() As Boolean
            Get
                ' INDDELETADO has Order 37, the last position in the record. Deletion is only a
                ' flag here, and a record with it set is still serialized in full.
                Return Me.iNDDELETADOField
            End Get
            Set
                Me.iNDDELETADOField = value
                Me.RaisePropertyChanged("INDDELETADO")
            End Set
        End Property
        
        ''' <summary>
        ''' This is a third independent copy of the notification helper. As with the others, it
        ''' reports only the name passed in by the setter, so that literal must match the property
        ''' name exactly.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' No handler is required. When nothing is subscribed, the setter completes with no
            ' further effect beyond storing the value.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
End Namespace
