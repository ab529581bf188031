' Holds one record of 37 values that are read and written as XML, each kept in a private backing
' field behind a public property. Every property setter stores its value and then calls
' RaisePropertyChanged with that property's own name, which fires PropertyChanged so that bound
' controls or other listeners can refresh. XmlSerializer reads and writes the properties in the
' fixed sequence set by their Order numbers 0 through 36. When reading, it calls the same setters,
' but at that point no handler can yet be attached to the new instance. No property validates,
' computes or updates another, so any arithmetic among these values happens outside this class.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Xml.Serialization

Namespace wsConexaoCYRERO
    
    ''' <summary>
    ''' XmlType places every element of this type in the given XML namespace, and the other side
    ''' must use that same namespace or the serializer will not match elements when reading.
    ''' Serializable lets runtime formatters copy the private fields directly, so renaming a backing
    ''' field changes that serialized form even though the XML is unchanged. DebuggerStepThrough
    ''' makes the debugger step over these accessors instead of into them.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class DBTAXAARBITRAGEM
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' None of the backing fields has an initializer. A new instance therefore holds 0 in every
        ''' Integer and Decimal, False in every Boolean, Date.MinValue in every Date and Nothing in
        ''' every String, until a setter or the deserializer assigns it.
        ''' </summary>
        Private pKCODTAXAARBITRAGEMField As Integer
        
        Private cODOFICIALField As Integer
        
        ''' <summary>
        ''' Decimal fields store base-10 values. A value of 0.1 written into VLRTAXABRUTA therefore
        ''' reads back from the XML as exactly 0.1, which a Double could not hold.
        ''' </summary>
        Private vLRTAXABRUTAField As Decimal
        
        Private cODBORDEROFUTEBOLField As Integer
        
        Private vLRDIARIAField As Decimal
        
        Private vLRTRANSPORTEField As Decimal
        
        Private vLRDIARIACOMPROVANTEField As Decimal
        
        Private vLRTRANSPORTECOMPROVANTEField As Decimal
        
        ''' <summary>
        ''' Date fields have no companion Specified member. An unset Date is therefore written out
        ''' as Date.MinValue rather than omitted, and a reader cannot tell it apart from a
        ''' deliberately stored minimum date.
        ''' </summary>
        Private dATCTRINCLUSAOField As Date
        
        Private qTDQUILOMETRAGEMField As Integer
        
        Private vLRDEDUCAODEPENDENTEField As Decimal
        
        ''' <summary>
        ''' If a String field is Nothing, the serializer leaves its element out. An empty string is
        ''' written as an empty element instead, so only the String properties let a reader
        ''' distinguish never-set from blank.
        ''' </summary>
        Private nOMCTRACESSOField As String
        
        Private vLRINSSField As Decimal
        
        Private nOMCTRPROCESSOField As String
        
        Private cODTIPOTRANSPORTEField As Integer
        
        Private vLRBASEIRField As Decimal
        
        Private pCLALIQUOTAIRField As Decimal
        
        Private vLRCALCULOIRField As Decimal
        
        Private vLRDEDUCAOFAIXAIRField As Decimal
        
        Private vLRRETENCAOIRField As Decimal
        
        Private vLRIRField As Decimal
        
        Private vLRISSField As Decimal
        
        Private nUMMESField As Integer
        
        Private nUMANOField As Integer
        
        Private vLRINSSDECLARADOField As Decimal
        
        Private dSCOBSERVACAOTRANSPORTEField As String
        
        Private vLRTAXABRUTAMANUALField As Decimal
        
        Private dSCSERVICOField As String
        
        ''' <summary>
        ''' Boolean fields are value types and are always written as true or false. A False that was
        ''' never set looks the same to the receiver as one set on purpose.
        ''' </summary>
        Private iNDRPAField As Boolean
        
        Private cODLOCALIDADERPAField As Integer
        
        Private iNDISSRPAField As Boolean
        
        Private cODSERVICORPAField As Integer
        
        Private vLRCONTRIBUICAOField As Decimal
        
        Private cODJOGORPAField As Integer
        
        Private dATJOGOTAXAField As Date
        
        Private pCLALIQUOTAISSField As Decimal
        
        Private dSCTIPOJOGOField As String
        
        ''' <summary>
        ''' Every serialized property carries an Order, and XmlSerializer rejects a type where only
        ''' some members set one. A new property therefore needs its own number, such as 37.
        ''' Changing an existing number moves that element within the XML sequence, which a
        ''' schema-validating reader on the other side would refuse.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property PKCODTAXAARBITRAGEM() As Integer
            Get
                Return Me.pKCODTAXAARBITRAGEMField
            End Get
            Set
                ' The field is assigned before the event is raised. A handler that reads
                ' PKCODTAXAARBITRAGEM inside PropertyChanged therefore already sees the new value.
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
                ' No comparison with the old value is made. Setting CODOFICIAL to 5 twice in a row
                ' raises PropertyChanged twice, and listeners must tolerate repeated
                ' notifications.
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
                ' VLRTAXABRUTA and VLRTAXABRUTAMANUAL are independent fields. Writing one never
                ' changes or notifies for the other, so which one applies is decided by code
                ' outside this class.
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
                ' XmlSerializer writes DATCTRINCLUSAO according to the Date's Kind. A Local value
                ' gets a UTC offset, a Utc value gets a Z suffix, and an Unspecified value gets
                ' neither. The same instant can therefore appear differently in the XML depending
                ' on how the Date was built.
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
                ' QTDQUILOMETRAGEM is an Integer. A fractional value assigned through implicit
                ' conversion is rounded to even, so 12.5 is stored as 12 and 13.5 as 14.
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
                ' The name passed here must match the property name exactly. If NOMCTRACESSO is
                ' renamed without updating this string, listeners bound to the new name never
                ' refresh.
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
                ' PCLALIQUOTAIR is stored exactly as given. Changing it does not recompute
                ' VLRBASEIR, VLRCALCULOIR, VLRDEDUCAOFAIXAIR, VLRRETENCAOIR or VLRIR, and each of
                ' those only changes when its own setter is called.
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
                ' VLRISS is kept separate from PCLALIQUOTAISS. Setting either one leaves the other
                ' as it was, and neither raises a notification for the other.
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
                ' NUMMES accepts any Integer. A value of 13 is stored and serialized as 13, so
                ' callers must keep it in the range they expect.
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
                ' NUMANO is not derived from DATJOGOTAXA or DATCTRINCLUSAO. Keeping the year
                ' consistent with those dates is left to the code that fills this object.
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
                ' INDRPA gates nothing inside this class. Setting it to False leaves
                ' CODLOCALIDADERPA, CODSERVICORPA and CODJOGORPA holding their values, and all of
                ' them are still serialized.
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
                ' INDISSRPA is stored independently of VLRISS and PCLALIQUOTAISS. Toggling it
                ' changes no other field and raises a notification only for INDISSRPA.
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
                ' DATJOGOTAXA follows the same Kind-dependent XML format as DATCTRINCLUSAO, and it
                ' defaults to Date.MinValue when never set.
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
        ''' The event uses the default accessors, so handlers are stored in a multicast delegate.
        ''' They run synchronously on the thread that called the setter, one after another, before
        ''' the setter returns.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' This method is Protected, so derived classes can raise notifications for their own
        ''' members. Because it is not Overridable, they cannot intercept the calls made by the
        ''' setters here.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' RaiseEvent does nothing when no handler is attached, so a setter then costs only the
            ' new PropertyChangedEventArgs. The sender passed to handlers is always this instance.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
End Namespace
