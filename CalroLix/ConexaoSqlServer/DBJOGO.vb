' Carries one record as 54 public properties that XmlSerializer maps to child elements in Order 0
' through 53. Private fields hold the values, and every setter passes its own property name to
' RaisePropertyChanged so that listeners of the INotifyPropertyChanged event see each assignment.
' Data moves only through the properties: a caller or the serializer writes a field through its
' setter, the event fires synchronously on that thread, and getters return the stored value
' unchanged. Many members come in A and B pairs or in groups of file name, user code and date, but
' no code links them, so keeping a group consistent is up to the caller. No method has to be
' called before another.
Imports System.Xml.Serialization

Namespace ConexaoSqlServer
<Serializable(), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"), _
 DebuggerStepThrough(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 XmlType([Namespace]:="http://tempuri.org/")> _
Partial Public Class DBJOGO
    Inherits Object
    Implements System.ComponentModel.INotifyPropertyChanged

    ''' <summary>
    ''' Backs PKCODJOGO; an Integer starts at 0, so an instance never assigned, or read from XML
    ''' without this element, carries 0 rather than an empty value.
    ''' </summary>
    Private pKCODJOGOField As Integer

    Private cODCOMPETICAOField As Integer

    ''' <summary>
    ''' NUMJOGO is held as a String, unlike the Integer codes, so text such as "007" keeps its
    ''' leading zeros, and it stays Nothing until set.
    ''' </summary>
    Private nUMJOGOField As String

    Private cODLOCALCOMPETICAOField As Integer

    ''' <summary>
    ''' Every Boolean flag in this class starts False, which is also what a deserialized record
    ''' holds when the element is absent, so a stored False cannot be told apart from a missing one.
    ''' </summary>
    Private iNDCANCELADOField As Boolean

    ''' <summary>
    ''' The seven Date fields cannot hold Nothing; an unset one reads as Date.MinValue and is still
    ''' written to XML with that value.
    ''' </summary>
    Private dATCTRINCLUSAOField As Date

    Private nOMCTRACESSOField As String

    Private nOMCTRPROCESSOField As String

    ''' <summary>
    ''' QTDPLACAREQUIPEA and QTDPLACAREQUIPEB are stored independently, so setting one raises a
    ''' notification only for its own name and leaves the other as it was.
    ''' </summary>
    Private qTDPLACAREQUIPEAField As Integer

    Private qTDPLACAREQUIPEBField As Integer

    Private dATJOGOField As Date

    ''' <summary>
    ''' CODEQUIPEA and CODEQUIPEB accept any Integer, including 0 or the same value in both, because
    ''' no setter compares them.
    ''' </summary>
    Private cODEQUIPEAField As Integer

    Private cODEQUIPEBField As Integer

    Private cODFEDERACAOField As Integer

    ''' <summary>
    ''' NOMARQUIVOSUMULA and the other NOMARQUIVO fields hold plain text with no length or character
    ''' check; a Nothing value is left out of the XML output.
    ''' </summary>
    Private nOMARQUIVOSUMULAField As String

    Private dSCOBSERVACAOField As String

    Private dATDOWNLOADField As Date

    ''' <summary>
    ''' The CODUSUARIO fields are plain Integers that sit beside Date fields such as DATDOWNLOAD,
    ''' but setting one never updates the other, so each of the pair must be assigned on its own.
    ''' </summary>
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

    ''' <summary>
    ''' INDWO serializes as true or false; leaving it unset sends false.
    ''' </summary>
    Private iNDWOField As Boolean

    Private nOMEQUIPEAField As String

    Private nOMEQUIPEBField As String

    ''' <summary>
    ''' NUMCOLOCACAOA and NUMCOLOCACAOB default to 0 and accept negative numbers, since no setter
    ''' limits the range.
    ''' </summary>
    Private nUMCOLOCACAOAField As Integer

    Private nUMCOLOCACAOBField As Integer

    Private cODFASECOMPETICAOField As Integer

    Private nOMARQUIVOBORDEROField As String

    ''' <summary>
    ''' CODVERSAO is text, so any string, an empty one included, is stored as given with no numeric
    ''' check.
    ''' </summary>
    Private cODVERSAOField As String

    Private cODTIMESAIDAField As Integer

    Private iNDJOGOONLINEField As Boolean

    ''' <summary>
    ''' DSCRELATORIOASSISTENTE and DSCMOTIVOACRESCIMOS keep free text without trimming; an empty
    ''' string is written as an empty element, while Nothing is omitted.
    ''' </summary>
    Private dSCRELATORIOASSISTENTEField As String

    Private dSCMOTIVOACRESCIMOSField As String

    Private nUMRODADAField As Integer

    Private cODUSUARIOSUMULAWEBField As Integer

    ''' <summary>
    ''' IMGUNIFORMEA and IMGUNIFORMEB are plain Strings; whatever content they carry is stored and
    ''' serialized exactly as assigned.
    ''' </summary>
    Private iMGUNIFORMEAField As String

    Private iMGUNIFORMEBField As String

    Private qTDPLACARSITEAField As Integer

    Private qTDPLACARSITEBField As Integer

    ''' <summary>
    ''' The BORDERO group has its own version text, dates and user codes, kept apart from CODVERSAO,
    ''' DATDOWNLOAD and DATUPLOAD, so changing one set leaves the other unchanged.
    ''' </summary>
    Private cODVERSAOBORDEROField As String

    Private dATDOWNLOADBORDEROField As Date

    Private cODUSUARIODOWNLOADBORDEROField As Integer

    Private iNDIGNORAPONTUACAOField As Boolean

    Private dATUPLOADBORDEROField As Date

    Private cODUSUARIOUPLOADBORDEROField As Integer

    Private nOMARQUIVOPREVIABORDEROField As String

    ''' <summary>
    ''' Backs CODCONFEDERACAO, the last field, which is serialized at Order 53.
    ''' </summary>
    Private cODCONFEDERACAOField As Integer

    ''' <summary>
    ''' XmlSerializer writes these elements in ascending Order and expects them in that sequence
    ''' when reading; a new property should take 54 so that XML produced with the current set still
    ''' reads in order.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(Order:=0)> _
    Public Property PKCODJOGO() As Integer
        Get
            Return Me.pKCODJOGOField
        End Get
        Set(ByVal value As Integer)
            ' Assigning 42 stores 42 first and then raises PropertyChanged with "PKCODJOGO", so a
            ' handler that reads the property back gets 42.
            Me.pKCODJOGOField = value
            Me.RaisePropertyChanged("PKCODJOGO")
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Order:=1)> _
    Public Property CODCOMPETICAO() As Integer
        Get
            Return Me.cODCOMPETICAOField
        End Get
        Set(ByVal value As Integer)
            Me.cODCOMPETICAOField = value
            Me.RaisePropertyChanged("CODCOMPETICAO")
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Order:=2)> _
    Public Property NUMJOGO() As String
        Get
            Return Me.nUMJOGOField
        End Get
        Set(ByVal value As String)
            ' A String setter stores the reference it is given; Nothing and an empty string are
            ' both accepted, and both raise the event.
            Me.nUMJOGOField = value
            Me.RaisePropertyChanged("NUMJOGO")
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Order:=3)> _
    Public Property CODLOCALCOMPETICAO() As Integer
        Get
            Return Me.cODLOCALCOMPETICAOField
        End Get
        Set(ByVal value As Integer)
            Me.cODLOCALCOMPETICAOField = value
            Me.RaisePropertyChanged("CODLOCALCOMPETICAO")
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Order:=4)> _
    Public Property INDCANCELADO() As Boolean
        Get
            Return Me.iNDCANCELADOField
        End Get
        Set(ByVal value As Boolean)
            ' Flags notify on every assignment, so setting INDCANCELADO to False when it is
            ' already False still fires PropertyChanged.
            Me.iNDCANCELADOField = value
            Me.RaisePropertyChanged("INDCANCELADO")
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Order:=5)> _
    Public Property DATCTRINCLUSAO() As Date
        Get
            Return Me.dATCTRINCLUSAOField
        End Get
        Set(ByVal value As Date)
            Me.dATCTRINCLUSAOField = value
            Me.RaisePropertyChanged("DATCTRINCLUSAO")
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Order:=6)> _
    Public Property NOMCTRACESSO() As String
        Get
            Return Me.nOMCTRACESSOField
        End Get
        Set(ByVal value As String)
            Me.nOMCTRACESSOField = value
            Me.RaisePropertyChanged("NOMCTRACESSO")
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Order:=7)> _
    Public Property NOMCTRPROCESSO() As String
        Get
            Return Me.nOMCTRPROCESSOField
        End Get
        Set(ByVal value As String)
            Me.nOMCTRPROCESSOField = value
            Me.RaisePropertyChanged("NOMCTRPROCESSO")
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Order:=8)> _
    Public Property QTDPLACAREQUIPEA() As Integer
        Get
            Return Me.qTDPLACAREQUIPEAField
        End Get
        Set(ByVal value As Integer)
            ' An exception from a handler reaches the caller after the field has changed, so the
            ' stored value can differ from whatever the listener failed to record.
            Me.qTDPLACAREQUIPEAField = value
            Me.RaisePropertyChanged("QTDPLACAREQUIPEA")
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Order:=9)> _
    Public Property QTDPLACAREQUIPEB() As Integer
        Get
            Return Me.qTDPLACAREQUIPEBField
        End Get
        Set(ByVal value As Integer)
            Me.qTDPLACAREQUIPEBField = value
            Me.RaisePropertyChanged("QTDPLACAREQUIPEB")
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Order:=10)> _
    Public Property DATJOGO() As Date
        Get
            Return Me.dATJOGOField
        End Get
        Set(ByVal value As Date)
            ' DATJOGO keeps the full Date, time included; a date assigned without a time stores
            ' midnight, and XmlSerializer writes its DateTimeKind too, so a Local value carries a
            ' time-zone offset while an Unspecified one does not.
            Me.dATJOGOField = value
            Me.RaisePropertyChanged("DATJOGO")
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Order:=11)> _
    Public Property CODEQUIPEA() As Integer
        Get
            Return Me.cODEQUIPEAField
        End Get
        Set(ByVal value As Integer)
            Me.cODEQUIPEAField = value
            Me.RaisePropertyChanged("CODEQUIPEA")
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Order:=12)> _
    Public Property CODEQUIPEB() As Integer
        Get
            Return Me.cODEQUIPEBField
        End Get
        Set(ByVal value As Integer)
            Me.cODEQUIPEBField = value
            Me.RaisePropertyChanged("CODEQUIPEB")
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Order:=13)> _
    Public Property CODFEDERACAO() As Integer
        Get
            Return Me.cODFEDERACAOField
        End Get
        Set(ByVal value As Integer)
            Me.cODFEDERACAOField = value
            Me.RaisePropertyChanged("CODFEDERACAO")
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Order:=14)> _
    Public Property NOMARQUIVOSUMULA() As String
        Get
            Return Me.nOMARQUIVOSUMULAField
        End Get
        Set(ByVal value As String)
            Me.nOMARQUIVOSUMULAField = value
            Me.RaisePropertyChanged("NOMARQUIVOSUMULA")
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Order:=15)> _
    Public Property DSCOBSERVACAO() As String
        Get
            Return Me.dSCOBSERVACAOField
        End Get
        Set(ByVal value As String)
            Me.dSCOBSERVACAOField = value
            Me.RaisePropertyChanged("DSCOBSERVACAO")
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Order:=16)> _
    Public Property DATDOWNLOAD() As Date
        Get
            Return Me.dATDOWNLOADField
        End Get
        Set(ByVal value As Date)
            Me.dATDOWNLOADField = value
            Me.RaisePropertyChanged("DATDOWNLOAD")
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Order:=17)> _
    Public Property CODUSUARIODOWNLOAD() As Integer
        Get
            Return Me.cODUSUARIODOWNLOADField
        End Get
        Set(ByVal value As Integer)
            Me.cODUSUARIODOWNLOADField = value
            Me.RaisePropertyChanged("CODUSUARIODOWNLOAD")
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Order:=18)> _
    Public Property CODUSUARIOVALIDACAOEQUIPEA() As Integer
        Get
            Return Me.cODUSUARIOVALIDACAOEQUIPEAField
        End Get
        Set(ByVal value As Integer)
            Me.cODUSUARIOVALIDACAOEQUIPEAField = value
            Me.RaisePropertyChanged("CODUSUARIOVALIDACAOEQUIPEA")
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Order:=19)> _
    Public Property CODUSUARIOVALIDACAOEQUIPEB() As Integer
        Get
            Return Me.cODUSUARIOVALIDACAOEQUIPEBField
        End Get
        Set(ByVal value As Integer)
            Me.cODUSUARIOVALIDACAOEQUIPEBField = value
            Me.RaisePropertyChanged("CODUSUARIOVALIDACAOEQUIPEB")
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Order:=20)> _
    Public Property CODUSUARIOVALIDACAOOFICIAL() As Integer
        Get
            Return Me.cODUSUARIOVALIDACAOOFICIALField
        End Get
        Set(ByVal value As Integer)
            Me.cODUSUARIOVALIDACAOOFICIALField = value
            Me.RaisePropertyChanged("CODUSUARIOVALIDACAOOFICIAL")
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Order:=21)> _
    Public Property DATTERMINO() As Date
        Get
            Return Me.dATTERMINOField
        End Get
        Set(ByVal value As Date)
            ' No check orders DATTERMINO against DATJOGO or any other date; any pair of dates is
            ' stored as given.
            Me.dATTERMINOField = value
            Me.RaisePropertyChanged("DATTERMINO")
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Order:=22)> _
    Public Property INDRELATORIOFISICO() As Boolean
        Get
            Return Me.iNDRELATORIOFISICOField
        End Get
        Set(ByVal value As Boolean)
            Me.iNDRELATORIOFISICOField = value
            Me.RaisePropertyChanged("INDRELATORIOFISICO")
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Order:=23)> _
    Public Property INDJOGOINICIADO() As Boolean
        Get
            Return Me.iNDJOGOINICIADOField
        End Get
        Set(ByVal value As Boolean)
            Me.iNDJOGOINICIADOField = value
            Me.RaisePropertyChanged("INDJOGOINICIADO")
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Order:=24)> _
    Public Property DATUPLOAD() As Date
        Get
            Return Me.dATUPLOADField
        End Get
        Set(ByVal value As Date)
            Me.dATUPLOADField = value
            Me.RaisePropertyChanged("DATUPLOAD")
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Order:=25)> _
    Public Property CODUSUARIOUPLOAD() As Integer
        Get
            Return Me.cODUSUARIOUPLOADField
        End Get
        Set(ByVal value As Integer)
            Me.cODUSUARIOUPLOADField = value
            Me.RaisePropertyChanged("CODUSUARIOUPLOAD")
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Order:=26)> _
    Public Property NOMARQUIVORESUMO() As String
        Get
            Return Me.nOMARQUIVORESUMOField
        End Get
        Set(ByVal value As String)
            Me.nOMARQUIVORESUMOField = value
            Me.RaisePropertyChanged("NOMARQUIVORESUMO")
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Order:=27)> _
    Public Property NOMARQUIVOLANCE() As String
        Get
            Return Me.nOMARQUIVOLANCEField
        End Get
        Set(ByVal value As String)
            Me.nOMARQUIVOLANCEField = value
            Me.RaisePropertyChanged("NOMARQUIVOLANCE")
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Order:=28)> _
    Public Property INDWO() As Boolean
        Get
            Return Me.iNDWOField
        End Get
        Set(ByVal value As Boolean)
            Me.iNDWOField = value
            Me.RaisePropertyChanged("INDWO")
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Order:=29)> _
    Public Property NOMEQUIPEA() As String
        Get
            Return Me.nOMEQUIPEAField
        End Get
        Set(ByVal value As String)
            Me.nOMEQUIPEAField = value
            Me.RaisePropertyChanged("NOMEQUIPEA")
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Order:=30)> _
    Public Property NOMEQUIPEB() As String
        Get
            Return Me.nOMEQUIPEBField
        End Get
        Set(ByVal value As String)
            Me.nOMEQUIPEBField = value
            Me.RaisePropertyChanged("NOMEQUIPEB")
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Order:=31)> _
    Public Property NUMCOLOCACAOA() As Integer
        Get
            Return Me.nUMCOLOCACAOAField
        End Get
        Set(ByVal value As Integer)
            Me.nUMCOLOCACAOAField = value
            Me.RaisePropertyChanged("NUMCOLOCACAOA")
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Order:=32)> _
    Public Property NUMCOLOCACAOB() As Integer
        Get
            Return Me.nUMCOLOCACAOBField
        End Get
        Set(ByVal value As Integer)
            Me.nUMCOLOCACAOBField = value
            Me.RaisePropertyChanged("NUMCOLOCACAOB")
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Order:=33)> _
    Public Property CODFASECOMPETICAO() As Integer
        Get
            Return Me.cODFASECOMPETICAOField
        End Get
        Set(ByVal value As Integer)
            Me.cODFASECOMPETICAOField = value
            Me.RaisePropertyChanged("CODFASECOMPETICAO")
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Order:=34)> _
    Public Property NOMARQUIVOBORDERO() As String
        Get
            Return Me.nOMARQUIVOBORDEROField
        End Get
        Set(ByVal value As String)
            Me.nOMARQUIVOBORDEROField = value
            Me.RaisePropertyChanged("NOMARQUIVOBORDERO")
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Order:=35)> _
    Public Property CODVERSAO() As String
        Get
            Return Me.cODVERSAOField
        End Get
        Set(ByVal value As String)
            Me.cODVERSAOField = value
            Me.RaisePropertyChanged("CODVERSAO")
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Order:=36)> _
    Public Property CODTIMESAIDA() As Integer
        Get
            Return Me.cODTIMESAIDAField
        End Get
        Set(ByVal value As Integer)
            Me.cODTIMESAIDAField = value
            Me.RaisePropertyChanged("CODTIMESAIDA")
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Order:=37)> _
    Public Property INDJOGOONLINE() As Boolean
        Get
            Return Me.iNDJOGOONLINEField
        End Get
        Set(ByVal value As Boolean)
            Me.iNDJOGOONLINEField = value
            Me.RaisePropertyChanged("INDJOGOONLINE")
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Order:=38)> _
    Public Property DSCRELATORIOASSISTENTE() As String
        Get
            Return Me.dSCRELATORIOASSISTENTEField
        End Get
        Set(ByVal value As String)
            Me.dSCRELATORIOASSISTENTEField = value
            Me.RaisePropertyChanged("DSCRELATORIOASSISTENTE")
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Order:=39)> _
    Public Property DSCMOTIVOACRESCIMOS() As String
        Get
            Return Me.dSCMOTIVOACRESCIMOSField
        End Get
        Set(ByVal value As String)
            Me.dSCMOTIVOACRESCIMOSField = value
            Me.RaisePropertyChanged("DSCMOTIVOACRESCIMOS")
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Order:=40)> _
    Public Property NUMRODADA() As Integer
        Get
            Return Me.nUMRODADAField
        End Get
        Set(ByVal value As Integer)
            ' NUMRODADA is a plain Integer; 0 is both its default and a value a caller can set,
            ' and this class cannot tell the two apart.
            Me.nUMRODADAField = value
            Me.RaisePropertyChanged("NUMRODADA")
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Order:=41)> _
    Public Property CODUSUARIOSUMULAWEB() As Integer
        Get
            Return Me.cODUSUARIOSUMULAWEBField
        End Get
        Set(ByVal value As Integer)
            Me.cODUSUARIOSUMULAWEBField = value
            Me.RaisePropertyChanged("CODUSUARIOSUMULAWEB")
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Order:=42)> _
    Public Property IMGUNIFORMEA() As String
        Get
            Return Me.iMGUNIFORMEAField
        End Get
        Set(ByVal value As String)
            Me.iMGUNIFORMEAField = value
            Me.RaisePropertyChanged("IMGUNIFORMEA")
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Order:=43)> _
    Public Property IMGUNIFORMEB() As String
        Get
            Return Me.iMGUNIFORMEBField
        End Get
        Set(ByVal value As String)
            Me.iMGUNIFORMEBField = value
            Me.RaisePropertyChanged("IMGUNIFORMEB")
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Order:=44)> _
    Public Property QTDPLACARSITEA() As Integer
        Get
            Return Me.qTDPLACARSITEAField
        End Get
        Set(ByVal value As Integer)
            Me.qTDPLACARSITEAField = value
            Me.RaisePropertyChanged("QTDPLACARSITEA")
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Order:=45)> _
    Public Property QTDPLACARSITEB() As Integer
        Get
            Return Me.qTDPLACARSITEBField
        End Get
        Set(ByVal value As Integer)
            Me.qTDPLACARSITEBField = value
            Me.RaisePropertyChanged("QTDPLACARSITEB")
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Order:=46)> _
    Public Property CODVERSAOBORDERO() As String
        Get
            Return Me.cODVERSAOBORDEROField
        End Get
        Set(ByVal value As String)
            Me.cODVERSAOBORDEROField = value
            Me.RaisePropertyChanged("CODVERSAOBORDERO")
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Order:=47)> _
    Public Property DATDOWNLOADBORDERO() As Date
        Get
            Return Me.dATDOWNLOADBORDEROField
        End Get
        Set(ByVal value As Date)
            Me.dATDOWNLOADBORDEROField = value
            Me.RaisePropertyChanged("DATDOWNLOADBORDERO")
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Order:=48)> _
    Public Property CODUSUARIODOWNLOADBORDERO() As Integer
        Get
            Return Me.cODUSUARIODOWNLOADBORDEROField
        End Get
        Set(ByVal value As Integer)
            Me.cODUSUARIODOWNLOADBORDEROField = value
            Me.RaisePropertyChanged("CODUSUARIODOWNLOADBORDERO")
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Order:=49)> _
    Public Property INDIGNORAPONTUACAO() As Boolean
        Get
            Return Me.iNDIGNORAPONTUACAOField
        End Get
        Set(ByVal value As Boolean)
            ' INDIGNORAPONTUACAO is only stored and announced here; no code in this class reads it
            ' to change another value.
            Me.iNDIGNORAPONTUACAOField = value
            Me.RaisePropertyChanged("INDIGNORAPONTUACAO")
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Order:=50)> _
    Public Property DATUPLOADBORDERO() As Date
        Get
            Return Me.dATUPLOADBORDEROField
        End Get
        Set(ByVal value As Date)
            Me.dATUPLOADBORDEROField = value
            Me.RaisePropertyChanged("DATUPLOADBORDERO")
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Order:=51)> _
    Public Property CODUSUARIOUPLOADBORDERO() As Integer
        Get
            Return Me.cODUSUARIOUPLOADBORDEROField
        End Get
        Set(ByVal value As Integer)
            Me.cODUSUARIOUPLOADBORDEROField = value
            Me.RaisePropertyChanged("CODUSUARIOUPLOADBORDERO")
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Order:=52)> _
    Public Property NOMARQUIVOPREVIABORDERO() As String
        Get
            Return Me.nOMARQUIVOPREVIABORDEROField
        End Get
        Set(ByVal value As String)
            Me.nOMARQUIVOPREVIABORDEROField = value
            Me.RaisePropertyChanged("NOMARQUIVOPREVIABORDERO")
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Order:=53)> _
    Public Property CODCONFEDERACAO() As Integer
        Get
            Return Me.cODCONFEDERACAOField
        End Get
        Set(ByVal value As Integer)
            Me.cODCONFEDERACAOField = value
            ' This name closes the Order 0 to 53 sequence; any property added after it must raise
            ' its own exact name in the same way.
            Me.RaisePropertyChanged("CODCONFEDERACAO")
        End Set
    End Property

    ''' <summary>
    ''' Declaring the event with Implements lets binding code treat the object as
    ''' INotifyPropertyChanged without knowing the DBJOGO type.
    ''' </summary>
    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    ''' <summary>
    ''' Protected lets a derived class notify for its own members; RaiseEvent skips the call when no
    ''' handler is attached, so a fresh object can be filled without error.
    ''' </summary>
    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
End Class
End Namespace
