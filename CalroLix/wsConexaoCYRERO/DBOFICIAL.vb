' Holds one record of 53 values that are written to and read from XML by XmlSerializer, and that
' listeners can watch for changes. Each public property wraps one private backing field. Its
' setter stores the value and then calls RaisePropertyChanged with the property's own name, which
' raises PropertyChanged for INotifyPropertyChanged. The XmlElement Order values 0 to 52 fix the
' sequence of child elements in the XML. No member validates, converts or cross-checks any value,
' so range and format rules must be enforced by whatever code fills the object.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Xml.Serialization

Namespace wsConexaoCYRERO
    
    ''' <summary>
    ''' XmlType puts the element names in the namespace given here, so XML produced or read
    ''' elsewhere must use the same namespace, and changing it stops existing XML from matching.
    ''' DebuggerStepThrough makes the debugger step over these accessors. DesignerCategory "code"
    ''' makes the IDE open the file as code. Serializable lets runtime formatters that require the
    ''' attribute process the fields.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/"),  _
     System.SerializableAttribute()>  _
    Public Class DBOFICIAL
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' The backing fields below hold all of the record's state, and only their own property's
        ''' getter and setter touch them. On a new instance, Integer fields start at 0, Boolean
        ''' fields at False, Date fields at the Date default, and String fields at Nothing.
        ''' </summary>
        Private pKCODOFICIALField As Integer
        
        Private cODFEDERACAOField As Integer
        
        ''' <summary>
        ''' Identifier-like values such as this one are kept as text, so the class does no numeric
        ''' parsing, trimming or length check on them.
        ''' </summary>
        Private nUMREGISTROCBBField As String
        
        Private nOMOFICIALField As String
        
        Private dSCENDERECOField As String
        
        Private cODCPFCNPJField As String
        
        Private nUMIDENTIDADEField As String
        
        Private dSCPROFISSAOField As String
        
        ''' <summary>
        ''' A Boolean cannot represent "unknown", so an instance whose flag was never assigned holds
        ''' False, the same as one explicitly set to False.
        ''' </summary>
        Private iNDMASCULINOField As Boolean
        
        ''' <summary>
        ''' The class does not normalize time zones. Whatever Kind the assigned Date carries is
        ''' stored as is, and XmlSerializer writes the value as an xs:dateTime.
        ''' </summary>
        Private dATCTRINCLUSAOField As Date
        
        Private nOMCTRACESSOField As String
        
        Private dSCESTADOCIVILField As String
        
        Private dSCCATEGORIAPROFISSIONALField As String
        
        Private nOMCTRPROCESSOField As String
        
        Private nUMTELEFONEField As String
        
        Private eNDEMAILField As String
        
        Private dSCOCORRENCIASField As String
        
        Private nOMCIDADEField As String
        
        Private dSCCOMPLEMENTOField As String
        
        Private sGLUFField As String
        
        Private cODCEPField As String
        
        Private nUMREGISTROFIBAField As String
        
        Private nUMREGISTROFMBField As String
        
        Private iMGFOTOField As String
        
        Private nOMAPELIDOOFICIALField As String
        
        Private iNDARBITROField As Boolean
        
        Private iNDATIVOField As Boolean
        
        ''' <summary>
        ''' An Integer that was never set reads as 0, so code reading the object cannot tell 0 apart
        ''' from an unset value.
        ''' </summary>
        Private cODEXTERNOField As Integer
        
        Private nUMBANCOField As String
        
        Private nUMAGENCIAField As String
        
        Private nUMCONTABANCARIAField As String
        
        Private dSCOBSERVACAOField As String
        
        Private cODCATEGORIAOFICIALField As Integer
        
        Private dATNASCIMENTOOFICIALField As Date
        
        Private nUMOPERACAOCAIXAField As String
        
        Private nUMPISField As String
        
        Private nUMENDERECOField As String
        
        Private nOMBAIRROField As String
        
        Private nOMMAEField As String
        
        Private nOMPAIField As String
        
        Private dATEMISSAORGField As Date
        
        Private iNDCONVIDADOField As Boolean
        
        Private qTDDEPENDENTEField As Integer
        
        Private sGLUFREGISTROField As String
        
        Private cODLOCALIDADEField As Integer
        
        Private iNDANUIDADEISSField As Boolean
        
        Private iNDDUPLICADOField As Boolean
        
        Private dSCDADOSDEPENDENTEField As String
        
        Private nOMBANCOField As String
        
        Private nUMCELULARField As String
        
        Private nUMTELEFONERECADOField As String
        
        Private cODCARGOOFICIALField As Integer
        
        Private dATCTRALTERACAOField As Date
        
        ''' <summary>
        ''' Once any member uses Order, XmlSerializer requires an Order on every serialized member,
        ''' and building the serializer fails otherwise. A new property therefore needs its own
        ''' unique Order. Elements are written in ascending Order, so PKCODOFICIAL is always the
        ''' first child element.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property PKCODOFICIAL() As Integer
            Get
                Return Me.pKCODOFICIALField
            End Get
            Set
                ' The field is assigned before the event is raised, so a handler that reads
                ' PKCODOFICIAL from the sender sees the new value. Swapping these two lines would
                ' give listeners the old value.
                Me.pKCODOFICIALField = value
                ' The event fires on every set, even when the value is unchanged, so assigning 5
                ' twice produces two notifications. The name string must match the property name
                ' exactly, because listeners compare it as a string. A typo compiles fine but
                ' silently stops the updates.
                Me.RaisePropertyChanged("PKCODOFICIAL")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property CODFEDERACAO() As Integer
            Get
                Return Me.cODFEDERACAOField
            End Get
            Set
                Me.cODFEDERACAOField = value
                Me.RaisePropertyChanged("CODFEDERACAO")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
        Public Property NUMREGISTROCBB() As String
            Get
                Return Me.nUMREGISTROCBBField
            End Get
            Set
                Me.nUMREGISTROCBBField = value
                Me.RaisePropertyChanged("NUMREGISTROCBB")
            End Set
        End Property
        
        ''' <summary>
        ''' Under default XmlElement settings, a String property holding Nothing writes no element
        ''' at all, while an empty string writes an empty element. On read, a missing element leaves
        ''' the field at Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
        Public Property NOMOFICIAL() As String
            Get
                Return Me.nOMOFICIALField
            End Get
            Set
                Me.nOMOFICIALField = value
                Me.RaisePropertyChanged("NOMOFICIAL")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=4)>  _
        Public Property DSCENDERECO() As String
            Get
                Return Me.dSCENDERECOField
            End Get
            Set
                ' Free-text values pass through unchanged. XmlSerializer escapes characters such
                ' as < and & when writing, so callers should not escape them first.
                Me.dSCENDERECOField = value
                Me.RaisePropertyChanged("DSCENDERECO")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=5)>  _
        Public Property CODCPFCNPJ() As String
            Get
                Return Me.cODCPFCNPJField
            End Get
            Set
                Me.cODCPFCNPJField = value
                Me.RaisePropertyChanged("CODCPFCNPJ")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=6)>  _
        Public Property NUMIDENTIDADE() As String
            Get
                Return Me.nUMIDENTIDADEField
            End Get
            Set
                Me.nUMIDENTIDADEField = value
                Me.RaisePropertyChanged("NUMIDENTIDADE")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=7)>  _
        Public Property DSCPROFISSAO() As String
            Get
                Return Me.dSCPROFISSAOField
            End Get
            Set
                Me.dSCPROFISSAOField = value
                Me.RaisePropertyChanged("DSCPROFISSAO")
            End Set
        End Property
        
        ''' <summary>
        ''' Boolean elements are always written because a value type has no Nothing. An unset
        ''' INDMASCULINO therefore goes out as false.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=8)>  _
        Public Property INDMASCULINO() As Boolean
            Get
                Return Me.iNDMASCULINOField
            End Get
            Set
                Me.iNDMASCULINOField = value
                Me.RaisePropertyChanged("INDMASCULINO")
            End Set
        End Property
        
        ''' <summary>
        ''' A Date that was never assigned is still written, carrying the Date type's default value.
        ''' Consumers receive a timestamp-shaped value rather than a missing element.
        ''' </summary>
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
        
        ''' <summary>
        ''' During deserialization, XmlSerializer fills each element through these public setters,
        ''' so PropertyChanged is raised once per element read. No handler can be attached yet at
        ''' that point, because the serializer has just created the instance.
        ''' </summary>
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
        Public Property DSCESTADOCIVIL() As String
            Get
                Return Me.dSCESTADOCIVILField
            End Get
            Set
                Me.dSCESTADOCIVILField = value
                Me.RaisePropertyChanged("DSCESTADOCIVIL")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=12)>  _
        Public Property DSCCATEGORIAPROFISSIONAL() As String
            Get
                Return Me.dSCCATEGORIAPROFISSIONALField
            End Get
            Set
                Me.dSCCATEGORIAPROFISSIONALField = value
                Me.RaisePropertyChanged("DSCCATEGORIAPROFISSIONAL")
            End Set
        End Property
        
        ''' <summary>
        ''' Each String setter accepts Nothing and raises the event with it. Handlers that format
        ''' the new value must allow for Nothing.
        ''' </summary>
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
        Public Property DSCOCORRENCIAS() As String
            Get
                Return Me.dSCOCORRENCIASField
            End Get
            Set
                Me.dSCOCORRENCIASField = value
                Me.RaisePropertyChanged("DSCOCORRENCIAS")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=17)>  _
        Public Property NOMCIDADE() As String
            Get
                Return Me.nOMCIDADEField
            End Get
            Set
                Me.nOMCIDADEField = value
                Me.RaisePropertyChanged("NOMCIDADE")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=18)>  _
        Public Property DSCCOMPLEMENTO() As String
            Get
                Return Me.dSCCOMPLEMENTOField
            End Get
            Set
                Me.dSCCOMPLEMENTOField = value
                Me.RaisePropertyChanged("DSCCOMPLEMENTO")
            End Set
        End Property
        
        ''' <summary>
        ''' SGLUF is stored as given, with no case change or length check. For example, a two-letter
        ''' value and a longer one are both accepted.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=19)>  _
        Public Property SGLUF() As String
            Get
                Return Me.sGLUFField
            End Get
            Set
                Me.sGLUFField = value
                Me.RaisePropertyChanged("SGLUF")
            End Set
        End Property
        
        ''' <summary>
        ''' CODCEP is held as text, so the characters assigned are what gets serialized. No digits
        ''' are stripped or padded here.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=20)>  _
        Public Property CODCEP() As String
            Get
                Return Me.cODCEPField
            End Get
            Set
                Me.cODCEPField = value
                Me.RaisePropertyChanged("CODCEP")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=21)>  _
        Public Property NUMREGISTROFIBA() As String
            Get
                Return Me.nUMREGISTROFIBAField
            End Get
            Set
                Me.nUMREGISTROFIBAField = value
                Me.RaisePropertyChanged("NUMREGISTROFIBA")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=22)>  _
        Public Property NUMREGISTROFMB() As String
            Get
                Return Me.nUMREGISTROFMBField
            End Get
            Set
                Me.nUMREGISTROFMBField = value
                Me.RaisePropertyChanged("NUMREGISTROFMB")
            End Set
        End Property
        
        ''' <summary>
        ''' IMGFOTO is an ordinary String, and whatever text is assigned becomes the element's text
        ''' content unchanged.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=23)>  _
        Public Property IMGFOTO() As String
            Get
                Return Me.iMGFOTOField
            End Get
            Set
                Me.iMGFOTOField = value
                Me.RaisePropertyChanged("IMGFOTO")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=24)>  _
        Public Property NOMAPELIDOOFICIAL() As String
            Get
                Return Me.nOMAPELIDOOFICIALField
            End Get
            Set
                Me.nOMAPELIDOOFICIALField = value
                Me.RaisePropertyChanged("NOMAPELIDOOFICIAL")
            End Set
        End Property
        
        ''' <summary>
        ''' INDARBITRO and INDATIVO are independent flags, and the class enforces no relation
        ''' between them. Any of the four combinations is accepted.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=25)>  _
        Public Property INDARBITRO() As Boolean
            Get
                Return Me.iNDARBITROField
            End Get
            Set
                Me.iNDARBITROField = value
                Me.RaisePropertyChanged("INDARBITRO")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=26)>  _
        Public Property INDATIVO() As Boolean
            Get
                Return Me.iNDATIVOField
            End Get
            Set
                Me.iNDATIVOField = value
                Me.RaisePropertyChanged("INDATIVO")
            End Set
        End Property
        
        ''' <summary>
        ''' CODEXTERNO defaults to 0 and is always serialized. A record that never received this
        ''' code still carries 0 in the XML.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=27)>  _
        Public Property CODEXTERNO() As Integer
            Get
                Return Me.cODEXTERNOField
            End Get
            Set
                Me.cODEXTERNOField = value
                Me.RaisePropertyChanged("CODEXTERNO")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=28)>  _
        Public Property NUMBANCO() As String
            Get
                Return Me.nUMBANCOField
            End Get
            Set
                Me.nUMBANCOField = value
                Me.RaisePropertyChanged("NUMBANCO")
            End Set
        End Property
        
        ''' <summary>
        ''' NUMBANCO, NUMAGENCIA and NUMCONTABANCARIA are separate strings with no combined check.
        ''' Setting one does not clear or validate the others.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=29)>  _
        Public Property NUMAGENCIA() As String
            Get
                Return Me.nUMAGENCIAField
            End Get
            Set
                Me.nUMAGENCIAField = value
                Me.RaisePropertyChanged("NUMAGENCIA")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=30)>  _
        Public Property NUMCONTABANCARIA() As String
            Get
                Return Me.nUMCONTABANCARIAField
            End Get
            Set
                Me.nUMCONTABANCARIAField = value
                Me.RaisePropertyChanged("NUMCONTABANCARIA")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=31)>  _
        Public Property DSCOBSERVACAO() As String
            Get
                Return Me.dSCOBSERVACAOField
            End Get
            Set
                Me.dSCOBSERVACAOField = value
                Me.RaisePropertyChanged("DSCOBSERVACAO")
            End Set
        End Property
        
        ''' <summary>
        ''' CODCATEGORIAOFICIAL is a plain Integer, and no lookup or membership check happens here,
        ''' so any Integer, including negatives, is stored.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=32)>  _
        Public Property CODCATEGORIAOFICIAL() As Integer
            Get
                Return Me.cODCATEGORIAOFICIALField
            End Get
            Set
                Me.cODCATEGORIAOFICIALField = value
                Me.RaisePropertyChanged("CODCATEGORIAOFICIAL")
            End Set
        End Property
        
        ''' <summary>
        ''' DATNASCIMENTOOFICIAL is not compared with DATCTRINCLUSAO, DATEMISSAORG or any other
        ''' date, so any ordering of these dates is accepted.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=33)>  _
        Public Property DATNASCIMENTOOFICIAL() As Date
            Get
                Return Me.dATNASCIMENTOOFICIALField
            End Get
            Set
                Me.dATNASCIMENTOOFICIALField = value
                Me.RaisePropertyChanged("DATNASCIMENTOOFICIAL")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=34)>  _
        Public Property NUMOPERACAOCAIXA() As String
            Get
                Return Me.nUMOPERACAOCAIXAField
            End Get
            Set
                Me.nUMOPERACAOCAIXAField = value
                Me.RaisePropertyChanged("NUMOPERACAOCAIXA")
            End Set
        End Property
        
        ''' <summary>
        ''' NUMPIS is held as text and is serialized exactly as assigned, with no format check.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=35)>  _
        Public Property NUMPIS() As String
            Get
                Return Me.nUMPISField
            End Get
            Set
                Me.nUMPISField = value
                Me.RaisePropertyChanged("NUMPIS")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=36)>  _
        Public Property NUMENDERECO() As String
            Get
                Return Me.nUMENDERECOField
            End Get
            Set
                Me.nUMENDERECOField = value
                Me.RaisePropertyChanged("NUMENDERECO")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=37)>  _
        Public Property NOMBAIRRO() As String
            Get
                Return Me.nOMBAIRROField
            End Get
            Set
                Me.nOMBAIRROField = value
                Me.RaisePropertyChanged("NOMBAIRRO")
            End Set
        End Property
        
        ''' <summary>
        ''' NOMMAE and NOMPAI follow the same string rules as the other names: Nothing omits the
        ''' element, and an empty string writes an empty one.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=38)>  _
        Public Property NOMMAE() As String
            Get
                Return Me.nOMMAEField
            End Get
            Set
                Me.nOMMAEField = value
                Me.RaisePropertyChanged("NOMMAE")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=39)>  _
        Public Property NOMPAI() As String
            Get
                Return Me.nOMPAIField
            End Get
            Set
                Me.nOMPAIField = value
                Me.RaisePropertyChanged("NOMPAI")
            End Set
        End Property
        
        ''' <summary>
        ''' DATEMISSAORG follows the same Date rules. It is always written, and if unset it carries
        ''' the Date default.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=40)>  _
        Public Property DATEMISSAORG() As Date
            Get
                Return Me.dATEMISSAORGField
            End Get
            Set
                Me.dATEMISSAORGField = value
                Me.RaisePropertyChanged("DATEMISSAORG")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=41)>  _
        Public Property INDCONVIDADO() As Boolean
            Get
                Return Me.iNDCONVIDADOField
            End Get
            Set
                Me.iNDCONVIDADOField = value
                Me.RaisePropertyChanged("INDCONVIDADO")
            End Set
        End Property
        
        ''' <summary>
        ''' QTDDEPENDENTE and DSCDADOSDEPENDENTE are not kept consistent with each other. For
        ''' example, a count of 2 with DSCDADOSDEPENDENTE left at Nothing is accepted, and so is a
        ''' negative count.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=42)>  _
        Public Property QTDDEPENDENTE() As Integer
            Get
                Return Me.qTDDEPENDENTEField
            End Get
            Set
                Me.qTDDEPENDENTEField = value
                Me.RaisePropertyChanged("QTDDEPENDENTE")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=43)>  _
        Public Property SGLUFREGISTRO() As String
            Get
                Return Me.sGLUFREGISTROField
            End Get
            Set
                Me.sGLUFREGISTROField = value
                Me.RaisePropertyChanged("SGLUFREGISTRO")
            End Set
        End Property
        
        ''' <summary>
        ''' CODLOCALIDADE is stored independently of NOMCIDADE and SGLUF, so changing one raises
        ''' only that property's notification and leaves the others as they were.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=44)>  _
        Public Property CODLOCALIDADE() As Integer
            Get
                Return Me.cODLOCALIDADEField
            End Get
            Set
                Me.cODLOCALIDADEField = value
                Me.RaisePropertyChanged("CODLOCALIDADE")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=45)>  _
        Public Property INDANUIDADEISS() As Boolean
            Get
                Return Me.iNDANUIDADEISSField
            End Get
            Set
                Me.iNDANUIDADEISSField = value
                Me.RaisePropertyChanged("INDANUIDADEISS")
            End Set
        End Property
        
        ''' <summary>
        ''' INDDUPLICADO is a plain flag, and setting it triggers nothing beyond the change
        ''' notification.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=46)>  _
        Public Property INDDUPLICADO() As Boolean
            Get
                Return Me.iNDDUPLICADOField
            End Get
            Set
                Me.iNDDUPLICADOField = value
                Me.RaisePropertyChanged("INDDUPLICADO")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=47)>  _
        Public Property DSCDADOSDEPENDENTE() As String
            Get
                Return Me.dSCDADOSDEPENDENTEField
            End Get
            Set
                Me.dSCDADOSDEPENDENTEField = value
                Me.RaisePropertyChanged("DSCDADOSDEPENDENTE")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=48)>  _
        Public Property NOMBANCO() As String
            Get
                Return Me.nOMBANCOField
            End Get
            Set
                Me.nOMBANCOField = value
                Me.RaisePropertyChanged("NOMBANCO")
            End Set
        End Property
        
        ''' <summary>
        ''' NUMCELULAR and NUMTELEFONERECADO accept any text, including Nothing, and have no tie to
        ''' NUMTELEFONE.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=49)>  _
        Public Property NUMCELULAR() As String
            Get
                Return Me.nUMCELULARField
            End Get
            Set
                Me.nUMCELULARField = value
                Me.RaisePropertyChanged("NUMCELULAR")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=50)>  _
        Public Property NUMTELEFONERECADO() As String
            Get
                Return Me.nUMTELEFONERECADOField
            End Get
            Set
                Me.nUMTELEFONERECADOField = value
                Me.RaisePropertyChanged("NUMTELEFONERECADO")
            End Set
        End Property
        
        ''' <summary>
        ''' CODCARGOOFICIAL has the same Integer behaviour: it defaults to 0, is always serialized,
        ''' and is not range-checked.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=51)>  _
        Public Property CODCARGOOFICIAL() As Integer
            Get
                Return Me.cODCARGOOFICIALField
            End Get
            Set
                Me.cODCARGOOFICIALField = value
                Me.RaisePropertyChanged("CODCARGOOFICIAL")
            End Set
        End Property
        
        ''' <summary>
        ''' DATCTRALTERACAO carries the highest Order, 52. Giving a new property Order 53 keeps
        ''' every existing element in its current position. Reusing or inserting a lower number
        ''' would shift the element sequence.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=52)>  _
        Public Property DATCTRALTERACAO() As Date
            Get
                Return Me.dATCTRALTERACAOField
            End Get
            Set
                Me.dATCTRALTERACAOField = value
                Me.RaisePropertyChanged("DATCTRALTERACAO")
            End Set
        End Property
        
        ''' <summary>
        ''' Handlers attach with AddHandler or WithEvents and run synchronously on whichever thread
        ''' performs the property set. The sender is always this instance.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Declared Protected so a derived class can raise the same event for its own properties.
        ''' Code outside the class hierarchy can only listen.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' RaiseEvent does nothing when no handler is attached, so the setters work without
            ' listeners. Each call allocates a new PropertyChangedEventArgs. An exception thrown
            ' by a handler propagates out through the setter that triggered it, after the field
            ' has already been changed.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
End Namespace
