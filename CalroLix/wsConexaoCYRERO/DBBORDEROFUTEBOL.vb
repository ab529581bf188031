' Holds one record of 69 values as a plain data object that XmlSerializer reads and writes as an
' ordered sequence of child elements, and that reports every assignment through
' INotifyPropertyChanged. Each public property is backed by one private field: its getter returns
' the field, and its setter stores the value and then passes the property's own name to
' RaisePropertyChanged, which raises PropertyChanged with this instance as sender. No setter
' validates, converts or compares the incoming value. The file options require every conversion to
' be explicit and every variable to be declared.
Option Strict On
Option Explicit On


Namespace wsConexaoCYRERO
    
    ''' <summary>
    ''' The XmlType attribute assigns the XML namespace used for this type's elements, so incoming
    ''' XML must use that namespace for the properties to be filled. Serializable allows runtime
    ''' serialization of the fields. DebuggerStepThrough makes the debugger step over these property
    ''' bodies instead of stopping in them. DesignerCategory("code") keeps design tools from opening
    ''' the class in a visual designer.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class DBBORDEROFUTEBOL
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Integer fields such as this one start at 0 and are written by XmlSerializer even when
        ''' unset, so an object whose key was never assigned goes out with a 0 element, and a reader
        ''' cannot tell an unset key from a real 0.
        ''' </summary>
        Private pKCODBORDEROFUTEBOLField As Integer
        
        Private cODJOGOField As Integer
        
        ''' <summary>
        ''' String fields start as Nothing. XmlSerializer leaves out the element for a Nothing
        ''' string. On reading, an absent element leaves the field Nothing, while an empty element
        ''' yields an empty string, so code reading this value should handle both.
        ''' </summary>
        Private nUMBORDEROField As String
        
        ''' <summary>
        ''' Date is a value type, so an unassigned Date field holds Date.MinValue and is still
        ''' written as an element. In VB, assigning or comparing Nothing with a Date means
        ''' Date.MinValue, so this field has no separate empty state.
        ''' </summary>
        Private dATCTRINCLUSAOField As Date
        
        Private nOMCTRACESSOField As String
        
        Private nOMCTRPROCESSOField As String
        
        Private qTDPREVISAOPUBLICOField As Integer
        
        Private qTDPREVISAOMANDANTEField As Integer
        
        ''' <summary>
        ''' Decimal fields start at 0 and hold exact base-ten values, so sums built from them carry
        ''' no binary rounding. XML output keeps the scale the value was given; for example, 1234.50
        ''' is written with its trailing zero.
        ''' </summary>
        Private vLRRENDAMANDANTEField As Decimal
        
        Private vLRRENDAESTADIOField As Decimal
        
        Private vLRINSSMANDANTEField As Decimal
        
        Private vLRINSSESTADIOField As Decimal
        
        Private vLRISSMANDANTEField As Decimal
        
        Private vLRISSESTADIOField As Decimal
        
        Private vLRQUADROMOVELField As Decimal
        
        Private vLRARBITRAGEMField As Decimal
        
        Private vLRPROTOCOLOCBFField As Decimal
        
        Private vLRCOMPROVANTEARBITRAGEMField As Decimal
        
        Private vLRCOMPROVANTEPROTOCOLOCBFField As Decimal
        
        Private vLRISSQUADROMOVELField As Decimal
        
        Private vLRINSSQUADROMOVELField As Decimal
        
        Private vLRIRRFQUADROMOVELField As Decimal
        
        Private vLRISSARBITRAGEMField As Decimal
        
        Private vLRINSSARBITRAGEMField As Decimal
        
        Private vLRIRRFARBITRAGEMField As Decimal
        
        Private vLRISSCBFField As Decimal
        
        Private vLRINSSCBFField As Decimal
        
        Private vLRIRRFCBFField As Decimal
        
        Private dSCGEOGRAFICAField As String
        
        Private dSCOBSERVACAOField As String
        
        ''' <summary>
        ''' Assigned independently of every other Decimal field: nothing in this class recomputes it
        ''' when another field changes, so agreement with those fields depends only on whoever fills
        ''' the object.
        ''' </summary>
        Private vLRRENDATOTALField As Decimal
        
        Private qTDARBITROField As Integer
        
        ''' <summary>
        ''' This Date field and the next one follow the same rule: each holds Date.MinValue until
        ''' assigned and is serialized either way.
        ''' </summary>
        Private dATFINALIZACAOWEBField As Date
        
        Private dATFINALIZACAOAPPField As Date
        
        Private cODUSUARIOFINALIZACAOWEBField As Integer
        
        Private cODUSUARIOFINALIZACAOAPPField As Integer
        
        Private qTDPUBLICOPRESENTEField As Integer
        
        Private vLRTRANSPORTEARBITRAGEMField As Decimal
        
        Private vLRDIARIAARBITRAGEMField As Decimal
        
        Private vLRTRANSPORTEQUADROMOVELField As Decimal
        
        Private vLRDIARIAQUADROMOVELField As Decimal
        
        Private vLRTRANSPORTECBFField As Decimal
        
        Private vLRDIARIACBFField As Decimal
        
        ''' <summary>
        ''' Boolean fields start False and are written as true or false. An absent element on
        ''' reading leaves False, so after deserialization an absent element and a false one look
        ''' the same.
        ''' </summary>
        Private iNDAPROVADOField As Boolean
        
        Private dSCNOMENCLATURAMANDANTEField As String
        
        Private dSCNOMENCLATURAESTADIOField As String
        
        Private dSCRESPONSAVELMANDANTEField As String
        
        Private dSCRESPONSAVELESTADIOField As String
        
        Private qTDPUBLICOPRESENTEESTADIOField As Integer
        
        Private qTDPUBLICOPRESENTEMANDANTEField As Integer
        
        Private dSCNOMENCLATURAADICIONAL1Field As String
        
        Private dSCNOMENCLATURAADICIONAL2Field As String
        
        Private dSCRESPONSAVELADICIONAL1Field As String
        
        Private dSCRESPONSAVELADICIONAL2Field As String
        
        ''' <summary>
        ''' These four Integer fields follow the same default-0 rule, so a 0 here may mean either
        ''' never assigned or assigned 0.
        ''' </summary>
        Private cODASSINATURAFISCAL1Field As Integer
        
        Private cODASSINATURAFISCAL2Field As Integer
        
        Private cODASSINATURACLUBEField As Integer
        
        Private cODASSINATURAESTADIOField As Integer
        
        Private dSCMOTIVORETIFICACAOField As String
        
        Private dSCNOMENCLATURAASSINATURAESTADIOField As String
        
        ''' <summary>
        ''' Any Int32 is accepted here, including negatives; no relation between this field and the
        ''' next is enforced.
        ''' </summary>
        Private qTDPLACARPENALTIAField As Integer
        
        Private qTDPLACARPENALTIBField As Integer
        
        Private iNDISSMANUALARBITROField As Boolean
        
        Private iNDISSMANUALQUADROMOVELField As Boolean
        
        ''' <summary>
        ''' Stored exactly as given with no scaling or range check, so whatever number a caller
        ''' passes, for example 5 or 0.05, is the number that gets serialized.
        ''' </summary>
        Private pCLALIQUOTAISSARBITROField As Decimal
        
        Private pCLALIQUOTAISSQUADROMOVELField As Decimal
        
        ''' <summary>
        ''' Holds Date.MinValue until set, like the other Date fields, and stays independent of the
        ''' Integer field after it.
        ''' </summary>
        Private dATRECALCULOBORDEROField As Date
        
        Private cODUSUARIORECALCULOBORDEROField As Integer
        
        Private cODRESPONSAVELBORDEROField As Integer
        
        ''' <summary>
        ''' Order fixes this element's position in the XML sequence. Once any member of a type uses
        ''' Order, XmlSerializer requires every serialized member to use it, and it writes elements
        ''' in ascending Order; here the numbers run 0 to 68 with no gaps. Renumbering or inserting
        ''' a property moves elements away from the positions the other side of the exchange
        ''' expects.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property PKCODBORDEROFUTEBOL() As Integer
            Get
                ' Getters only read the field, so reading any property never raises
                ' PropertyChanged and has no side effects.
                Return Me.pKCODBORDEROFUTEBOLField
            End Get
            Set
                ' The field is assigned before the event is raised, so a handler that reads
                ' PKCODBORDEROFUTEBOL inside PropertyChanged already sees the new value.
                Me.pKCODBORDEROFUTEBOLField = value
                ' The literal must match the property name exactly, because listeners that match
                ' on the name ignore a notice with different text, and renaming the property does
                ' not update the string. XmlSerializer also fills a new instance through these
                ' setters, but no handler is attached yet at that point, so those events reach
                ' nobody.
                Me.RaisePropertyChanged("PKCODBORDEROFUTEBOL")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property CODJOGO() As Integer
            Get
                Return Me.cODJOGOField
            End Get
            Set
                Me.cODJOGOField = value
                ' No equality check comes before the event, so assigning the value already held
                ' still notifies; setting CODJOGO to 5 twice raises two events.
                Me.RaisePropertyChanged("CODJOGO")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
        Public Property NUMBORDERO() As String
            Get
                Return Me.nUMBORDEROField
            End Get
            Set
                ' Nothing is accepted and stored here without complaint, the event still fires,
                ' and the element then drops out of the next serialized output.
                Me.nUMBORDEROField = value
                Me.RaisePropertyChanged("NUMBORDERO")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
        Public Property DATCTRINCLUSAO() As Date
            Get
                Return Me.dATCTRINCLUSAOField
            End Get
            Set
                ' Assigning Nothing stores Date.MinValue, which is then written as an ordinary
                ' date element rather than being left out.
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
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=6)>  _
        Public Property QTDPREVISAOPUBLICO() As Integer
            Get
                Return Me.qTDPREVISAOPUBLICOField
            End Get
            Set
                ' Negative numbers and zero are stored unchanged; nothing compares this value with
                ' any other field.
                Me.qTDPREVISAOPUBLICOField = value
                Me.RaisePropertyChanged("QTDPREVISAOPUBLICO")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=7)>  _
        Public Property QTDPREVISAOMANDANTE() As Integer
            Get
                Return Me.qTDPREVISAOMANDANTEField
            End Get
            Set
                Me.qTDPREVISAOMANDANTEField = value
                Me.RaisePropertyChanged("QTDPREVISAOMANDANTE")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=8)>  _
        Public Property VLRRENDAMANDANTE() As Decimal
            Get
                Return Me.vLRRENDAMANDANTEField
            End Get
            Set
                ' A negative or zero Decimal is stored as is; no setter in this class rounds or
                ' limits Decimal values.
                Me.vLRRENDAMANDANTEField = value
                Me.RaisePropertyChanged("VLRRENDAMANDANTE")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=9)>  _
        Public Property VLRRENDAESTADIO() As Decimal
            Get
                Return Me.vLRRENDAESTADIOField
            End Get
            Set
                Me.vLRRENDAESTADIOField = value
                Me.RaisePropertyChanged("VLRRENDAESTADIO")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=10)>  _
        Public Property VLRINSSMANDANTE() As Decimal
            Get
                Return Me.vLRINSSMANDANTEField
            End Get
            Set
                Me.vLRINSSMANDANTEField = value
                Me.RaisePropertyChanged("VLRINSSMANDANTE")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=11)>  _
        Public Property VLRINSSESTADIO() As Decimal
            Get
                Return Me.vLRINSSESTADIOField
            End Get
            Set
                Me.vLRINSSESTADIOField = value
                Me.RaisePropertyChanged("VLRINSSESTADIO")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=12)>  _
        Public Property VLRISSMANDANTE() As Decimal
            Get
                Return Me.vLRISSMANDANTEField
            End Get
            Set
                Me.vLRISSMANDANTEField = value
                Me.RaisePropertyChanged("VLRISSMANDANTE")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=13)>  _
        Public Property VLRISSESTADIO() As Decimal
            Get
                Return Me.vLRISSESTADIOField
            End Get
            Set
                Me.vLRISSESTADIOField = value
                Me.RaisePropertyChanged("VLRISSESTADIO")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=14)>  _
        Public Property VLRQUADROMOVEL() As Decimal
            Get
                Return Me.vLRQUADROMOVELField
            End Get
            Set
                Me.vLRQUADROMOVELField = value
                Me.RaisePropertyChanged("VLRQUADROMOVEL")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=15)>  _
        Public Property VLRARBITRAGEM() As Decimal
            Get
                Return Me.vLRARBITRAGEMField
            End Get
            Set
                ' Each Decimal setter, this one included, announces only its own name, so a
                ' listener that cares about several amounts must handle each name separately.
                Me.vLRARBITRAGEMField = value
                Me.RaisePropertyChanged("VLRARBITRAGEM")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=16)>  _
        Public Property VLRPROTOCOLOCBF() As Decimal
            Get
                Return Me.vLRPROTOCOLOCBFField
            End Get
            Set
                Me.vLRPROTOCOLOCBFField = value
                Me.RaisePropertyChanged("VLRPROTOCOLOCBF")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=17)>  _
        Public Property VLRCOMPROVANTEARBITRAGEM() As Decimal
            Get
                Return Me.vLRCOMPROVANTEARBITRAGEMField
            End Get
            Set
                Me.vLRCOMPROVANTEARBITRAGEMField = value
                Me.RaisePropertyChanged("VLRCOMPROVANTEARBITRAGEM")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=18)>  _
        Public Property VLRCOMPROVANTEPROTOCOLOCBF() As Decimal
            Get
                Return Me.vLRCOMPROVANTEPROTOCOLOCBFField
            End Get
            Set
                Me.vLRCOMPROVANTEPROTOCOLOCBFField = value
                Me.RaisePropertyChanged("VLRCOMPROVANTEPROTOCOLOCBF")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=19)>  _
        Public Property VLRISSQUADROMOVEL() As Decimal
            Get
                Return Me.vLRISSQUADROMOVELField
            End Get
            Set
                Me.vLRISSQUADROMOVELField = value
                Me.RaisePropertyChanged("VLRISSQUADROMOVEL")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=20)>  _
        Public Property VLRINSSQUADROMOVEL() As Decimal
            Get
                Return Me.vLRINSSQUADROMOVELField
            End Get
            Set
                Me.vLRINSSQUADROMOVELField = value
                Me.RaisePropertyChanged("VLRINSSQUADROMOVEL")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=21)>  _
        Public Property VLRIRRFQUADROMOVEL() As Decimal
            Get
                Return Me.vLRIRRFQUADROMOVELField
            End Get
            Set
                Me.vLRIRRFQUADROMOVELField = value
                Me.RaisePropertyChanged("VLRIRRFQUADROMOVEL")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=22)>  _
        Public Property VLRISSARBITRAGEM() As Decimal
            Get
                Return Me.vLRISSARBITRAGEMField
            End Get
            Set
                Me.vLRISSARBITRAGEMField = value
                Me.RaisePropertyChanged("VLRISSARBITRAGEM")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=23)>  _
        Public Property VLRINSSARBITRAGEM() As Decimal
            Get
                Return Me.vLRINSSARBITRAGEMField
            End Get
            Set
                Me.vLRINSSARBITRAGEMField = value
                Me.RaisePropertyChanged("VLRINSSARBITRAGEM")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=24)>  _
        Public Property VLRIRRFARBITRAGEM() As Decimal
            Get
                Return Me.vLRIRRFARBITRAGEMField
            End Get
            Set
                Me.vLRIRRFARBITRAGEMField = value
                Me.RaisePropertyChanged("VLRIRRFARBITRAGEM")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=25)>  _
        Public Property VLRISSCBF() As Decimal
            Get
                Return Me.vLRISSCBFField
            End Get
            Set
                Me.vLRISSCBFField = value
                Me.RaisePropertyChanged("VLRISSCBF")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=26)>  _
        Public Property VLRINSSCBF() As Decimal
            Get
                Return Me.vLRINSSCBFField
            End Get
            Set
                Me.vLRINSSCBFField = value
                Me.RaisePropertyChanged("VLRINSSCBF")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=27)>  _
        Public Property VLRIRRFCBF() As Decimal
            Get
                Return Me.vLRIRRFCBFField
            End Get
            Set
                Me.vLRIRRFCBFField = value
                Me.RaisePropertyChanged("VLRIRRFCBF")
            End Set
        End Property
        
        ''' <summary>
        ''' Order 28 places this string between two Decimal elements; when the string is Nothing the
        ''' element is simply left out, and the elements after it keep their relative order.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=28)>  _
        Public Property DSCGEOGRAFICA() As String
            Get
                Return Me.dSCGEOGRAFICAField
            End Get
            Set
                Me.dSCGEOGRAFICAField = value
                Me.RaisePropertyChanged("DSCGEOGRAFICA")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=29)>  _
        Public Property DSCOBSERVACAO() As String
            Get
                Return Me.dSCOBSERVACAOField
            End Get
            Set
                Me.dSCOBSERVACAOField = value
                Me.RaisePropertyChanged("DSCOBSERVACAO")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=30)>  _
        Public Property VLRRENDATOTAL() As Decimal
            Get
                Return Me.vLRRENDATOTALField
            End Get
            Set
                ' Changing this value raises an event for this name only, and assigning any other
                ' property raises nothing for this name; each setter announces only its own
                ' property.
                Me.vLRRENDATOTALField = value
                Me.RaisePropertyChanged("VLRRENDATOTAL")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=31)>  _
        Public Property QTDARBITRO() As Integer
            Get
                Return Me.qTDARBITROField
            End Get
            Set
                Me.qTDARBITROField = value
                Me.RaisePropertyChanged("QTDARBITRO")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=32)>  _
        Public Property DATFINALIZACAOWEB() As Date
            Get
                Return Me.dATFINALIZACAOWEBField
            End Get
            Set
                ' Like every Date setter here, this one raises the event even when the incoming
                ' value is Date.MinValue, so listeners receive a notice that may stand for
                ' clearing the value.
                Me.dATFINALIZACAOWEBField = value
                Me.RaisePropertyChanged("DATFINALIZACAOWEB")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=33)>  _
        Public Property DATFINALIZACAOAPP() As Date
            Get
                Return Me.dATFINALIZACAOAPPField
            End Get
            Set
                Me.dATFINALIZACAOAPPField = value
                Me.RaisePropertyChanged("DATFINALIZACAOAPP")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=34)>  _
        Public Property CODUSUARIOFINALIZACAOWEB() As Integer
            Get
                Return Me.cODUSUARIOFINALIZACAOWEBField
            End Get
            Set
                Me.cODUSUARIOFINALIZACAOWEBField = value
                Me.RaisePropertyChanged("CODUSUARIOFINALIZACAOWEB")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=35)>  _
        Public Property CODUSUARIOFINALIZACAOAPP() As Integer
            Get
                Return Me.cODUSUARIOFINALIZACAOAPPField
            End Get
            Set
                ' Any Int32 is accepted; the event fires after the store whether or not the value
                ' changed.
                Me.cODUSUARIOFINALIZACAOAPPField = value
                Me.RaisePropertyChanged("CODUSUARIOFINALIZACAOAPP")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=36)>  _
        Public Property QTDPUBLICOPRESENTE() As Integer
            Get
                Return Me.qTDPUBLICOPRESENTEField
            End Get
            Set
                Me.qTDPUBLICOPRESENTEField = value
                Me.RaisePropertyChanged("QTDPUBLICOPRESENTE")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=37)>  _
        Public Property VLRTRANSPORTEARBITRAGEM() As Decimal
            Get
                Return Me.vLRTRANSPORTEARBITRAGEMField
            End Get
            Set
                Me.vLRTRANSPORTEARBITRAGEMField = value
                Me.RaisePropertyChanged("VLRTRANSPORTEARBITRAGEM")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=38)>  _
        Public Property VLRDIARIAARBITRAGEM() As Decimal
            Get
                Return Me.vLRDIARIAARBITRAGEMField
            End Get
            Set
                Me.vLRDIARIAARBITRAGEMField = value
                Me.RaisePropertyChanged("VLRDIARIAARBITRAGEM")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=39)>  _
        Public Property VLRTRANSPORTEQUADROMOVEL() As Decimal
            Get
                Return Me.vLRTRANSPORTEQUADROMOVELField
            End Get
            Set
                Me.vLRTRANSPORTEQUADROMOVELField = value
                Me.RaisePropertyChanged("VLRTRANSPORTEQUADROMOVEL")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=40)>  _
        Public Property VLRDIARIAQUADROMOVEL() As Decimal
            Get
                Return Me.vLRDIARIAQUADROMOVELField
            End Get
            Set
                Me.vLRDIARIAQUADROMOVELField = value
                Me.RaisePropertyChanged("VLRDIARIAQUADROMOVEL")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=41)>  _
        Public Property VLRTRANSPORTECBF() As Decimal
            Get
                Return Me.vLRTRANSPORTECBFField
            End Get
            Set
                Me.vLRTRANSPORTECBFField = value
                Me.RaisePropertyChanged("VLRTRANSPORTECBF")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=42)>  _
        Public Property VLRDIARIACBF() As Decimal
            Get
                Return Me.vLRDIARIACBFField
            End Get
            Set
                Me.vLRDIARIACBFField = value
                Me.RaisePropertyChanged("VLRDIARIACBF")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=43)>  _
        Public Property INDAPROVADO() As Boolean
            Get
                Return Me.iNDAPROVADOField
            End Get
            Set
                ' A Boolean flip from False to True or back raises one event per assignment, and
                ' so does re-assigning the same state.
                Me.iNDAPROVADOField = value
                Me.RaisePropertyChanged("INDAPROVADO")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=44)>  _
        Public Property DSCNOMENCLATURAMANDANTE() As String
            Get
                Return Me.dSCNOMENCLATURAMANDANTEField
            End Get
            Set
                Me.dSCNOMENCLATURAMANDANTEField = value
                Me.RaisePropertyChanged("DSCNOMENCLATURAMANDANTE")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=45)>  _
        Public Property DSCNOMENCLATURAESTADIO() As String
            Get
                Return Me.dSCNOMENCLATURAESTADIOField
            End Get
            Set
                Me.dSCNOMENCLATURAESTADIOField = value
                Me.RaisePropertyChanged("DSCNOMENCLATURAESTADIO")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=46)>  _
        Public Property DSCRESPONSAVELMANDANTE() As String
            Get
                Return Me.dSCRESPONSAVELMANDANTEField
            End Get
            Set
                Me.dSCRESPONSAVELMANDANTEField = value
                Me.RaisePropertyChanged("DSCRESPONSAVELMANDANTE")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=47)>  _
        Public Property DSCRESPONSAVELESTADIO() As String
            Get
                Return Me.dSCRESPONSAVELESTADIOField
            End Get
            Set
                Me.dSCRESPONSAVELESTADIOField = value
                Me.RaisePropertyChanged("DSCRESPONSAVELESTADIO")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=48)>  _
        Public Property QTDPUBLICOPRESENTEESTADIO() As Integer
            Get
                Return Me.qTDPUBLICOPRESENTEESTADIOField
            End Get
            Set
                Me.qTDPUBLICOPRESENTEESTADIOField = value
                Me.RaisePropertyChanged("QTDPUBLICOPRESENTEESTADIO")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=49)>  _
        Public Property QTDPUBLICOPRESENTEMANDANTE() As Integer
            Get
                Return Me.qTDPUBLICOPRESENTEMANDANTEField
            End Get
            Set
                Me.qTDPUBLICOPRESENTEMANDANTEField = value
                Me.RaisePropertyChanged("QTDPUBLICOPRESENTEMANDANTE")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=50)>  _
        Public Property DSCNOMENCLATURAADICIONAL1() As String
            Get
                Return Me.dSCNOMENCLATURAADICIONAL1Field
            End Get
            Set
                ' Strings are stored by reference without trimming or length checks, so whitespace
                ' and very long text pass through to XML as given.
                Me.dSCNOMENCLATURAADICIONAL1Field = value
                Me.RaisePropertyChanged("DSCNOMENCLATURAADICIONAL1")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=51)>  _
        Public Property DSCNOMENCLATURAADICIONAL2() As String
            Get
                Return Me.dSCNOMENCLATURAADICIONAL2Field
            End Get
            Set
                Me.dSCNOMENCLATURAADICIONAL2Field = value
                Me.RaisePropertyChanged("DSCNOMENCLATURAADICIONAL2")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=52)>  _
        Public Property DSCRESPONSAVELADICIONAL1() As String
            Get
                Return Me.dSCRESPONSAVELADICIONAL1Field
            End Get
            Set
                Me.dSCRESPONSAVELADICIONAL1Field = value
                Me.RaisePropertyChanged("DSCRESPONSAVELADICIONAL1")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=53)>  _
        Public Property DSCRESPONSAVELADICIONAL2() As String
            Get
                Return Me.dSCRESPONSAVELADICIONAL2Field
            End Get
            Set
                Me.dSCRESPONSAVELADICIONAL2Field = value
                Me.RaisePropertyChanged("DSCRESPONSAVELADICIONAL2")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=54)>  _
        Public Property CODASSINATURAFISCAL1() As Integer
            Get
                Return Me.cODASSINATURAFISCAL1Field
            End Get
            Set
                Me.cODASSINATURAFISCAL1Field = value
                Me.RaisePropertyChanged("CODASSINATURAFISCAL1")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=55)>  _
        Public Property CODASSINATURAFISCAL2() As Integer
            Get
                Return Me.cODASSINATURAFISCAL2Field
            End Get
            Set
                Me.cODASSINATURAFISCAL2Field = value
                Me.RaisePropertyChanged("CODASSINATURAFISCAL2")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=56)>  _
        Public Property CODASSINATURACLUBE() As Integer
            Get
                Return Me.cODASSINATURACLUBEField
            End Get
            Set
                Me.cODASSINATURACLUBEField = value
                Me.RaisePropertyChanged("CODASSINATURACLUBE")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=57)>  _
        Public Property CODASSINATURAESTADIO() As Integer
            Get
                Return Me.cODASSINATURAESTADIOField
            End Get
            Set
                Me.cODASSINATURAESTADIOField = value
                Me.RaisePropertyChanged("CODASSINATURAESTADIO")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=58)>  _
        Public Property DSCMOTIVORETIFICACAO() As String
            Get
                Return Me.dSCMOTIVORETIFICACAOField
            End Get
            Set
                ' Free text is serialized as element content, and XmlSerializer escapes characters
                ' such as < and & when writing; on reading it reverses the escaping.
                Me.dSCMOTIVORETIFICACAOField = value
                Me.RaisePropertyChanged("DSCMOTIVORETIFICACAO")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=59)>  _
        Public Property DSCNOMENCLATURAASSINATURAESTADIO() As String
            Get
                Return Me.dSCNOMENCLATURAASSINATURAESTADIOField
            End Get
            Set
                Me.dSCNOMENCLATURAASSINATURAESTADIOField = value
                Me.RaisePropertyChanged("DSCNOMENCLATURAASSINATURAESTADIO")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=60)>  _
        Public Property QTDPLACARPENALTIA() As Integer
            Get
                Return Me.qTDPLACARPENALTIAField
            End Get
            Set
                ' Every Integer property here accepts the full Int32 range with no clamping; for
                ' example, -1 is stored and serialized as -1.
                Me.qTDPLACARPENALTIAField = value
                Me.RaisePropertyChanged("QTDPLACARPENALTIA")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=61)>  _
        Public Property QTDPLACARPENALTIB() As Integer
            Get
                Return Me.qTDPLACARPENALTIBField
            End Get
            Set
                Me.qTDPLACARPENALTIBField = value
                Me.RaisePropertyChanged("QTDPLACARPENALTIB")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=62)>  _
        Public Property INDISSMANUALARBITRO() As Boolean
            Get
                Return Me.iNDISSMANUALARBITROField
            End Get
            Set
                ' This Boolean and the next are stored independently of the Decimal properties
                ' that follow; no setter reads or adjusts any other field.
                Me.iNDISSMANUALARBITROField = value
                Me.RaisePropertyChanged("INDISSMANUALARBITRO")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=63)>  _
        Public Property INDISSMANUALQUADROMOVEL() As Boolean
            Get
                Return Me.iNDISSMANUALQUADROMOVELField
            End Get
            Set
                Me.iNDISSMANUALQUADROMOVELField = value
                Me.RaisePropertyChanged("INDISSMANUALQUADROMOVEL")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=64)>  _
        Public Property PCLALIQUOTAISSARBITRO() As Decimal
            Get
                Return Me.pCLALIQUOTAISSARBITROField
            End Get
            Set
                ' The Decimal is kept exactly as passed in; a value such as 12.345 stays 12.345 in
                ' the object and in the XML.
                Me.pCLALIQUOTAISSARBITROField = value
                Me.RaisePropertyChanged("PCLALIQUOTAISSARBITRO")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=65)>  _
        Public Property PCLALIQUOTAISSQUADROMOVEL() As Decimal
            Get
                Return Me.pCLALIQUOTAISSQUADROMOVELField
            End Get
            Set
                Me.pCLALIQUOTAISSQUADROMOVELField = value
                Me.RaisePropertyChanged("PCLALIQUOTAISSQUADROMOVEL")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=66)>  _
        Public Property DATRECALCULOBORDERO() As Date
            Get
                Return Me.dATRECALCULOBORDEROField
            End Get
            Set
                ' Date.MinValue, whether assigned directly or through Nothing, is stored and
                ' written like any other date.
                Me.dATRECALCULOBORDEROField = value
                Me.RaisePropertyChanged("DATRECALCULOBORDERO")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=67)>  _
        Public Property CODUSUARIORECALCULOBORDERO() As Integer
            Get
                Return Me.cODUSUARIORECALCULOBORDEROField
            End Get
            Set
                Me.cODUSUARIORECALCULOBORDEROField = value
                Me.RaisePropertyChanged("CODUSUARIORECALCULOBORDERO")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=68)>  _
        Public Property CODRESPONSAVELBORDERO() As Integer
            Get
                Return Me.cODRESPONSAVELBORDEROField
            End Get
            Set
                ' Order 68 is the last position, so this element is the final child when the
                ' object is written.
                Me.cODRESPONSAVELBORDEROField = value
                Me.RaisePropertyChanged("CODRESPONSAVELBORDERO")
            End Set
        End Property
        
        ''' <summary>
        ''' The event carries only the property name, not the old or new value, so handlers must
        ''' read the property to learn the value. Because it implements the interface member, code
        ''' holding the object only as INotifyPropertyChanged can subscribe too.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Protected, so a derived class can announce its own properties through the same event. It
        ''' accepts any string, including Nothing or an empty string, which by
        ''' INotifyPropertyChanged convention listeners may treat as meaning every property changed.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' RaiseEvent does nothing when no handler is attached, so setters work on an
            ' unobserved object. Handlers run synchronously on the caller's thread, in the order
            ' they subscribed, before the setter returns. An exception from a handler propagates
            ' out of the setter after the field has already been updated.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
End Namespace
