' Defines three XML-serializable data classes in the tempuri.org namespace whose public properties
' map one-to-one onto XML elements, so an XmlSerializer can turn them into and out of a message
' body. dbIntegracaoEBordero is the composite: two single nested objects followed by eleven typed
' arrays, each array written inside its own wrapper element. DBESCALAOFICIAL and
' DBPROFISSIONALFILIADO are flat records of integers, strings, booleans and dates. Every property
' setter stores the value in a private backing field and then raises
' INotifyPropertyChanged.PropertyChanged with the property's own name, so a listener sees each
' assignment, including those the serializer makes while reading. Option Strict Off lets
' assignments to these typed properties narrow implicitly, so a mistyped value fails at run time
' rather than at compile time.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Xml.Serialization

Namespace wsConexaoCYRERO
    
    ''' <summary>
    ''' The XmlType namespace qualifies this type's child elements with tempuri.org, so elements
    ''' arriving in another namespace are treated as unknown and leave the matching property at its
    ''' default. DebuggerStepThrough makes the debugger step over these accessors instead of into
    ''' them. Serializable and DesignerCategory do not change the XML layout.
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
        ''' Holds the single nested object written as the first child element. It stays Nothing
        ''' until assigned or read from XML, and while it is Nothing the element is left out of the
        ''' output rather than written empty.
        ''' </summary>
        Private jogoField As DBJOGO
        
        Private borderoField As DBBORDEROFUTEBOL
        
        ''' <summary>
        ''' Array fields like this one hold whatever array reference the setter receives, with no
        ''' copy, so the caller and this object share one array. Changing an element in place raises
        ''' no PropertyChanged; only assigning a new array through the property does.
        ''' </summary>
        Private oficialField() As DBOFICIAL
        
        Private taxaArbitragemField() As DBTAXAARBITRAGEM
        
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
        ''' Order values 0 to 12 fix the sequence in which the child elements are written.
        ''' XmlSerializer requires that once one serialized member of a class carries an explicit
        ''' Order, all of them do, so a property added to this class needs its own Order or building
        ''' the serializer for the type fails.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property Jogo() As DBJOGO
            Get
                Return Me.jogoField
            End Get
            Set
                ' The field is written before the event is raised, so a PropertyChanged handler
                ' that reads Jogo back already sees the new value.
                Me.jogoField = value
                ' There is no equality check, so the event fires on every assignment, even when
                ' the same reference is assigned twice in a row.
                Me.RaisePropertyChanged("Jogo")
            End Set
        End Property
        
        ''' <summary>
        ''' A single element at position 1. Changes made inside the nested object do not raise this
        ''' object's PropertyChanged; only assigning a new reference to Bordero does.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property Bordero() As DBBORDEROFUTEBOL
            Get
                Return Me.borderoField
            End Get
            Set
                Me.borderoField = value
                Me.RaisePropertyChanged("Bordero")
            End Set
        End Property
        
        ''' <summary>
        ''' XmlArray writes the array as one wrapper element named Oficial, with one child element
        ''' per item, named by default after the item type. A Nothing array is omitted entirely,
        ''' while an empty array is written as an empty wrapper. On reading back, absence leaves
        ''' Nothing and an empty wrapper gives a zero-length array, so callers must handle both.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Order:=2)>  _
        Public Property Oficial() As DBOFICIAL()
            Get
                Return Me.oficialField
            End Get
            Set
                ' Assigning Nothing is accepted and clears the collection, after which the next
                ' serialization omits the Oficial element altogether.
                Me.oficialField = value
                Me.RaisePropertyChanged("Oficial")
            End Set
        End Property
        
        ''' <summary>
        ''' Uses the same wrapper-and-items layout at position 3. The Order number, not where the
        ''' property sits in the source, decides where the element appears, so reordering the
        ''' declarations does not change the output.
        ''' </summary>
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
        
        ''' <summary>
        ''' Items here are of the DBESCALAOFICIAL type defined below, so each item is written with
        ''' the fourteen ordered child elements that class declares.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Order:=4)>  _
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
        ''' Positions 5 through 12 follow the same pattern. A reader relying on the fixed sequence
        ''' finds BorderoSetor after EscalaOficial and before GrupoReceita.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Order:=5)>  _
        Public Property BorderoSetor() As DBBORDEROSETOR()
            Get
                Return Me.borderoSetorField
            End Get
            Set
                Me.borderoSetorField = value
                Me.RaisePropertyChanged("BorderoSetor")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlArrayAttribute(Order:=6)>  _
        Public Property GrupoReceita() As DBGRUPORECEITA()
            Get
                Return Me.grupoReceitaField
            End Get
            Set
                Me.grupoReceitaField = value
                Me.RaisePropertyChanged("GrupoReceita")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlArrayAttribute(Order:=7)>  _
        Public Property TipoDespesaBordero() As DBTIPODESPESABORDERO()
            Get
                Return Me.tipoDespesaBorderoField
            End Get
            Set
                Me.tipoDespesaBorderoField = value
                Me.RaisePropertyChanged("TipoDespesaBordero")
            End Set
        End Property
        
        ''' <summary>
        ''' Each array is serialized independently. Nothing in this class links the items of one
        ''' array to those of another, and it enforces no matching lengths between them.
        ''' </summary>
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
        
        <System.Xml.Serialization.XmlArrayAttribute(Order:=9)>  _
        Public Property RodapeBordero() As DBRODAPEBORDERO()
            Get
                Return Me.rodapeBorderoField
            End Get
            Set
                Me.rodapeBorderoField = value
                Me.RaisePropertyChanged("RodapeBordero")
            End Set
        End Property
        
        ''' <summary>
        ''' The wrapper element name is taken from the property name as written, including the
        ''' upper-case INSS suffix, so renaming the property renames the element in the XML.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Order:=10)>  _
        Public Property DeclaracaoINSS() As DBDECLARACAOINSS()
            Get
                Return Me.declaracaoINSSField
            End Get
            Set
                Me.declaracaoINSSField = value
                Me.RaisePropertyChanged("DeclaracaoINSS")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlArrayAttribute(Order:=11)>  _
        Public Property ItemTransporte() As DBITEMTRANSPORTE()
            Get
                Return Me.itemTransporteField
            End Get
            Set
                Me.itemTransporteField = value
                Me.RaisePropertyChanged("ItemTransporte")
            End Set
        End Property
        
        ''' <summary>
        ''' The last element of the sequence. A new member meant to come after it would take Order
        ''' 13.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Order:=12)>  _
        Public Property SomaImpressaoGrupoReceita() As DBSOMAIMPRESSAOGRUPORECEITA()
            Get
                Return Me.somaImpressaoGrupoReceitaField
            End Get
            Set
                Me.somaImpressaoGrupoReceitaField = value
                ' The literal must match the property name exactly, since listeners compare it
                ' against the name they watch. Because it is a plain string, renaming the property
                ' requires updating it by hand.
                Me.RaisePropertyChanged("SomaImpressaoGrupoReceita")
            End Set
        End Property
        
        ''' <summary>
        ''' Declared with Implements, which is how the class satisfies INotifyPropertyChanged.
        ''' XmlSerializer handles only public properties and fields, so the event and its
        ''' subscribers never appear in the XML.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Protected, so a derived class can raise notifications for its own properties. A new
        ''' PropertyChangedEventArgs is built for each call.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' RaiseEvent does nothing when no handler is attached. When handlers exist, they run
            ' synchronously on the thread that called the setter, before the setter returns.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' A flat record that uses the same attributes and notification pattern as
    ''' dbIntegracaoEBordero, but every property is a scalar written as a single element in Order 0
    ''' to 13.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class DBESCALAOFICIAL
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Integer, Boolean and Date fields cannot be Nothing, so they are always written. An unset
        ''' integer goes out as 0, an unset flag as false and an unset date as Date.MinValue, and a
        ''' receiver cannot tell these apart from real values.
        ''' </summary>
        Private pKCODESCALAOFICIALField As Integer
        
        Private cODOFICIALField As Integer
        
        Private cODESCALAARBITRAGEMField As Integer
        
        Private cODFUNCAOOFICIALField As Integer
        
        ''' <summary>
        ''' Dates are written in xs:dateTime form, and the Kind of the value decides whether a
        ''' time-zone designator is included. For example, a Utc value ends in Z and an Unspecified
        ''' one carries no offset.
        ''' </summary>
        Private dATCTRINCLUSAOField As Date
        
        ''' <summary>
        ''' String fields default to Nothing and are omitted while Nothing. An empty string is
        ''' written as an empty element and read back as an empty string, so Nothing and an empty
        ''' string round-trip differently.
        ''' </summary>
        Private nOMCTRACESSOField As String
        
        Private nOMCTRPROCESSOField As String
        
        Private indpresenteField As Boolean
        
        Private dATCHAMADAField As Date
        
        Private nUMFOLHABORDEROField As Integer
        
        Private iNDREMOVIDOField As Boolean
        
        Private iNDAVISOENVIADOField As Boolean
        
        Private iNDRELATORIOPREENCHIMENTOBORDEROField As Boolean
        
        Private dSCTIPOJOGOField As String
        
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
        Public Property CODESCALAARBITRAGEM() As Integer
            Get
                Return Me.cODESCALAARBITRAGEMField
            End Get
            Set
                Me.cODESCALAARBITRAGEMField = value
                Me.RaisePropertyChanged("CODESCALAARBITRAGEM")
            End Set
        End Property
        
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
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=4)>  _
        Public Property DATCTRINCLUSAO() As Date
            Get
                Return Me.dATCTRINCLUSAOField
            End Get
            Set
                Me.dATCTRINCLUSAOField = value
                Me.RaisePropertyChanged("DATCTRINCLUSAO")
            End Set
        End Property
        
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
        
        ''' <summary>
        ''' The only lower-case property in this class. The element name is taken verbatim and XML
        ''' names are case-sensitive, so the incoming element must also be spelled indpresente or
        ''' the value is ignored.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=7)>  _
        Public Property indpresente() As Boolean
            Get
                Return Me.indpresenteField
            End Get
            Set
                Me.indpresenteField = value
                Me.RaisePropertyChanged("indpresente")
            End Set
        End Property
        
        ''' <summary>
        ''' If the element is absent when reading, the field keeps Date.MinValue, because a Date has
        ''' no empty state.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=8)>  _
        Public Property DATCHAMADA() As Date
            Get
                Return Me.dATCHAMADAField
            End Get
            Set
                Me.dATCHAMADAField = value
                Me.RaisePropertyChanged("DATCHAMADA")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=9)>  _
        Public Property NUMFOLHABORDERO() As Integer
            Get
                Return Me.nUMFOLHABORDEROField
            End Get
            Set
                Me.nUMFOLHABORDEROField = value
                Me.RaisePropertyChanged("NUMFOLHABORDERO")
            End Set
        End Property
        
        ''' <summary>
        ''' Flags are written as true or false. On reading, the values 1 and 0 are also accepted,
        ''' while any other text makes deserialization throw.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=10)>  _
        Public Property INDREMOVIDO() As Boolean
            Get
                Return Me.iNDREMOVIDOField
            End Get
            Set
                Me.iNDREMOVIDOField = value
                Me.RaisePropertyChanged("INDREMOVIDO")
            End Set
        End Property
        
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
        
        ''' <summary>
        ''' The last element, at Order 13. The setter does no length or content check, so any string
        ''' is stored and sent exactly as given.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=13)>  _
        Public Property DSCTIPOJOGO() As String
            Get
                Return Me.dSCTIPOJOGOField
            End Get
            Set
                Me.dSCTIPOJOGOField = value
                Me.RaisePropertyChanged("DSCTIPOJOGO")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Each of the three classes declares its own copy of this helper and event, with no shared
        ''' base, so a change to the notification pattern has to be repeated in every class.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Another flat record, with 38 scalar properties at Order 0 to 37. It uses the same attributes
    ''' and store-then-notify setters as the other two classes.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class DBPROFISSIONALFILIADO
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Integers are written as plain invariant digits. Element text that is not a valid Int32
        ''' makes deserialization throw instead of leaving the field at 0.
        ''' </summary>
        Private pKCODPROFISSIONALFILIADOField As Integer
        
        Private cODFILIADOField As Integer
        
        Private nOMPROFISSIONALFILIADOField As String
        
        Private cODFUNCAOTECNICAField As Integer
        
        Private dSCENDERECOField As String
        
        ''' <summary>
        ''' This registration number is a String, kept verbatim with any leading zeros or
        ''' separators. NUMREGISTROFEDERACAO is an Integer, so leading zeros there are lost; for
        ''' example, 00123 reads back as 123.
        ''' </summary>
        Private nUMREGISTROCONFEDERACAOField As String
        
        Private nUMREGISTROPROFISSIONALField As String
        
        ''' <summary>
        ''' A fresh instance holds Date.MinValue here, and that value is sent whenever nothing is
        ''' assigned.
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
        ''' Typed String, so its content travels as element text. The serializer escapes characters
        ''' such as less-than and ampersand on writing, and the setter applies no size or format
        ''' check.
        ''' </summary>
        Private iMGFOTOField As String
        
        Private nOMAPELIDOPROFISSIONALFILIADOField As String
        
        ''' <summary>
        ''' INDATIVO and INDDELETADO are independent fields with no rule linking them in this class,
        ''' so any combination of the two can be stored and sent.
        ''' </summary>
        Private iNDATIVOField As Boolean
        
        ''' <summary>
        ''' Kept as a String, so formatting characters and leading zeros stay exactly as assigned.
        ''' No check-digit or length validation happens here.
        ''' </summary>
        Private nUMCPFField As String
        
        Private cODEXTERNOField As Integer
        
        Private dSCNIVELENTBField As String
        
        Private nUMCARTEIRAENTBField As String
        
        Private dATINICIOTREINADORField As Date
        
        Private nUMTELEFONEALTERNATIVOField As String
        
        Private nUMREGISTROFEDERACAOField As Integer
        
        Private iNDMASCULINOField As Boolean
        
        Private nOMPAIField As String
        
        Private nOMMAEField As String
        
        Private nUMCELULARField As String
        
        Private cODLOCALIDADEField As Integer
        
        Private iNDREVALIDACAOField As Boolean
        
        Private dATREVALIDACAOField As Date
        
        Private iNDDELETADOField As Boolean
        
        ''' <summary>
        ''' The first element of the record. Its position and that of every later property are fixed
        ''' by Order, not by declaration order.
        ''' </summary>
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
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
        Public Property NOMPROFISSIONALFILIADO() As String
            Get
                Return Me.nOMPROFISSIONALFILIADOField
            End Get
            Set
                Me.nOMPROFISSIONALFILIADOField = value
                Me.RaisePropertyChanged("NOMPROFISSIONALFILIADO")
            End Set
        End Property
        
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
        Public Property NUMIDENTIDADE() As String
            Get
                Return Me.nUMIDENTIDADEField
            End Get
            Set
                Me.nUMIDENTIDADEField = value
                Me.RaisePropertyChanged("NUMIDENTIDADE")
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
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=20)>  _
        Public Property IMGFOTO() As String
            Get
                Return Me.iMGFOTOField
            End Get
            Set
                Me.iMGFOTOField = value
                Me.RaisePropertyChanged("IMGFOTO")
            End Set
        End Property
        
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
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=24)>  _
        Public Property CODEXTERNO() As Integer
            Get
                Return Me.cODEXTERNOField
            End Get
            Set
                Me.cODEXTERNOField = value
                Me.RaisePropertyChanged("CODEXTERNO")
            End Set
        End Property
        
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
        
        ''' <summary>
        ''' Like the other dates in this record, this property has no empty state, so an unset value
        ''' travels as Date.MinValue.
        ''' </summary>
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
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=29)>  _
        Public Property NUMREGISTROFEDERACAO() As Integer
            Get
                Return Me.nUMREGISTROFEDERACAOField
            End Get
            Set
                Me.nUMREGISTROFEDERACAOField = value
                Me.RaisePropertyChanged("NUMREGISTROFEDERACAO")
            End Set
        End Property
        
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
        
        ''' <summary>
        ''' Setting INDREVALIDACAO does not set or clear DATREVALIDACAO. The two are stored and
        ''' serialized separately, and keeping them consistent is left to the caller.
        ''' </summary>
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
        
        ''' <summary>
        ''' Closes the sequence at Order 37. A new property added to this record would take Order 38
        ''' to come after it.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=37)>  _
        Public Property INDDELETADO() As Boolean
            Get
                Return Me.iNDDELETADOField
            End Get
            Set
                Me.iNDDELETADOField = value
                Me.RaisePropertyChanged("INDDELETADO")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' Handlers receive this instance as sender and the exact literal passed by the setter,
            ' which lets one handler watching several records tell which field changed.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
End Namespace
