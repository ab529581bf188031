' Defines four data-carrying classes that an XML serializer converts to and from elements in one
' shared XML namespace. Each class holds a mix of Integer, Decimal, Date, String and Boolean
' values. Every class follows the same pattern. Each value has a private backing field and a
' public property, and the property's XmlElementAttribute Order fixes its place in the element
' sequence. Each setter stores the value and then raises PropertyChanged with the property's name.
' No member validates, computes or cross-checks anything, so callers fill each object property by
' property before serializing, and listeners receive one notification per assignment; Option
' Strict Off lets code in this file rely on implicit narrowing conversions and late binding.
Option Strict Off
Option Explicit On

Imports System.ComponentModel
Imports System.Xml.Serialization

Namespace wsConexaoCYRERO
    
    ''' <summary>
    ''' XmlTypeAttribute puts this type and its elements in the shared namespace, so changing it
    ''' stops matching with any document or peer that uses the current namespace.
    ''' SerializableAttribute also allows field-level serialization. DebuggerStepThrough makes the
    ''' debugger step over these accessors. DesignerCategory code keeps the class out of the visual
    ''' designer.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class DBBORDERO
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Defaults to False. As a value type it is always written by the XML serializer, so an
        ''' unset flag is sent as false rather than being left out.
        ''' </summary>
        Private gERALOGField As Boolean
        
        ''' <summary>
        ''' Stays Nothing until assigned. The XML serializer leaves out a Nothing string element
        ''' entirely instead of writing an empty one, so readers must cope with its absence.
        ''' </summary>
        Private iPADDRField As String
        
        ''' <summary>
        ''' Defaults to 0. On the wire this cannot be told apart from an explicitly assigned 0,
        ''' because Integer members are always serialized.
        ''' </summary>
        Private pKCODBORDEROField As Integer
        
        ''' <summary>
        ''' The QTD fields hold counts as Integer. Nothing here rejects negative values or checks
        ''' them against the matching VLR amounts.
        ''' </summary>
        Private qTDCADEIRAField As Integer
        
        Private qTDCADEIRAMEIAField As Integer
        
        Private qTDARQUIBANCADAField As Integer
        
        Private qTDARQUIBANCADAMEIAField As Integer
        
        Private qTDVENDAANTECIPADAField As Integer
        
        Private qTDSOCIOSField As Integer
        
        Private qTDOUTROSField As Integer
        
        ''' <summary>
        ''' The VLR fields are Decimal, so amounts keep exact base-ten digits with no binary
        ''' rounding. No scale or rounding is applied here, so a value such as 12.345 is stored and
        ''' serialized with all three decimals.
        ''' </summary>
        Private vLRCADEIRAField As Decimal
        
        Private vLRCADEIRAMEIAField As Decimal
        
        Private vLRARQUIBANCADAField As Decimal
        
        Private vLRARQUIBANCADAMEIAField As Decimal
        
        Private vLRVENDAANTECIPADAField As Decimal
        
        Private vLRSOCIOSField As Decimal
        
        Private vLROUTROSField As Decimal
        
        ''' <summary>
        ''' Stored on its own, because no code in this class sums the other VLR fields into it. For
        ''' example, assigning VLRCADEIRA = 10 and VLROUTROS = 5 leaves this at its last set value
        ''' (0 by default) until a caller assigns 15 itself.
        ''' </summary>
        Private vLRTOTALBRUTOField As Decimal
        
        Private qTDCONVIDADOSField As Integer
        
        Private qTDCREDENCIADOSField As Integer
        
        Private qTDIMPRENSAField As Integer
        
        ''' <summary>
        ''' CODJOGO appears in all four classes with the same Integer type, so one value can tie
        ''' records of each kind together. Nothing in these classes enforces that link.
        ''' </summary>
        Private cODJOGOField As Integer
        
        ''' <summary>
        ''' Holds Date.MinValue when never assigned. Date is a value type, so the serializer still
        ''' writes it, and a missing timestamp is sent as that minimum value rather than left out.
        ''' </summary>
        Private dATCTRINCLUSAOField As Date
        
        ''' <summary>
        ''' In this class the NOMCTRPROCESSO member comes before NOMCTRACESSO, both in declaration
        ''' and in Order (23, then 24). The other three classes put NOMCTRACESSO first, so members
        ''' with matching names do not share positions.
        ''' </summary>
        Private nOMCTRPROCESSOField As String
        
        Private nOMCTRACESSOField As String
        
        ''' <summary>
        ''' CODPROFISSIONALFILIADO and CODOFICIAL are independent integers that default to 0. The
        ''' class does not require either to be set.
        ''' </summary>
        Private cODPROFISSIONALFILIADOField As Integer
        
        Private cODOFICIALField As Integer
        
        ''' <summary>
        ''' Order values start at 0 and rise by one in declaration order. Once any member of a type
        ''' uses Order, XmlSerializer requires every serialized member of that type to use it, so a
        ''' new property needs its own unique Order number.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property GERALOG() As Boolean
            Get
                ' Getters return the backing field directly, with no lazy creation, conversion or
                ' copy.
                Return Me.gERALOGField
            End Get
            Set
                ' The field is assigned before the notification, so a PropertyChanged handler that
                ' reads GERALOG sees the new value.
                Me.gERALOGField = value
                ' Raised on every assignment, even one that stores the value already held, because
                ' the setter makes no equality check. Handlers that trigger work must expect
                ' repeated events.
                Me.RaisePropertyChanged("GERALOG")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property IPADDR() As String
            Get
                ' Strings are immutable, so returning the stored reference does not let callers
                ' alter the field.
                Return Me.iPADDRField
            End Get
            Set
                Me.iPADDRField = value
                ' The name passed is a literal string. If the property is renamed without changing
                ' this text, listeners receive a name that matches no property.
                Me.RaisePropertyChanged("IPADDR")
            End Set
        End Property
        
        ''' <summary>
        ''' No ElementName is given, so each element takes its name from the property. Renaming the
        ''' property therefore also renames the XML element that peers expect.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
        Public Property PKCODBORDERO() As Integer
            Get
                Return Me.pKCODBORDEROField
            End Get
            Set
                Me.pKCODBORDEROField = value
                Me.RaisePropertyChanged("PKCODBORDERO")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
        Public Property QTDCADEIRA() As Integer
            Get
                Return Me.qTDCADEIRAField
            End Get
            Set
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
        ''' XmlSerializer writes Decimal values in invariant-culture form with a dot separator,
        ''' whatever the machine's regional settings. For example, 10.5 is written as 10.5, never as
        ''' 10,5.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=10)>  _
        Public Property VLRCADEIRA() As Decimal
            Get
                Return Me.vLRCADEIRAField
            End Get
            Set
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
        ''' Assigning the other VLR properties raises no event for this one. A listener bound to the
        ''' total only refreshes when this setter itself runs.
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
        ''' XmlSerializer writes a Date as an xs:dateTime string. The Kind of the assigned value
        ''' decides whether a time-zone suffix is added (Utc adds Z, Local adds an offset,
        ''' Unspecified adds none), so fill it with a consistent kind.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=22)>  _
        Public Property DATCTRINCLUSAO() As Date
            Get
                Return Me.dATCTRINCLUSAOField
            End Get
            Set
                Me.dATCTRINCLUSAOField = value
                Me.RaisePropertyChanged("DATCTRINCLUSAO")
            End Set
        End Property
        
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
        ''' Last in this class's sequence at Order 26. A member appended here would take 27.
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
        ''' Callers subscribe here to learn of each property assignment. With no subscribers,
        ''' RaiseEvent does nothing, so the setters work without any listener attached.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Every setter notifies through this method. It is Protected, so a derived class can
        ''' announce its own properties on the same event. It builds new PropertyChangedEventArgs on
        ''' each call and runs handlers synchronously on the calling thread. A throwing handler
        ''' therefore propagates out of the setter after the field has already changed.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Same pattern and namespace as DBBORDERO, with its own Order sequence from 0 to 14. Its
    ''' GERALOG, IPADDR, CODJOGO and control members are separate fields, so no value flows between
    ''' instances of different classes.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class DBSUBSTITUICAO
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' The same default rules apply as in DBBORDERO: False for the Boolean, 0 for Integer,
        ''' Date.MinValue for Date, and Nothing for String.
        ''' </summary>
        Private gERALOGField As Boolean
        
        Private iPADDRField As String
        
        Private pKCODSUBSTITUICAOField As Integer
        
        Private cODJOGOField As Integer
        
        ''' <summary>
        ''' CODATLETAENTRADA and CODATLETASAIDA are independent integers. Nothing here stops both
        ''' from holding the same value or from being left at 0.
        ''' </summary>
        Private cODATLETAENTRADAField As Integer
        
        Private cODATLETASAIDAField As Integer
        
        ''' <summary>
        ''' A plain Integer with no range check. 0 is both the default and a valid assigned value,
        ''' so a receiver cannot tell whether it was set.
        ''' </summary>
        Private nUMETAPAField As Integer
        
        Private qTDTEMPOJOGADOField As Integer
        
        Private dATCTRINCLUSAOField As Date
        
        Private nOMCTRACESSOField As String
        
        Private nOMCTRPROCESSOField As String
        
        ''' <summary>
        ''' DATTEMPOJOGO and DATTEMPOCORRIDO are typed as Date rather than a number, so they
        ''' serialize as full date-time strings. If never assigned they are sent as Date.MinValue,
        ''' like DATCTRINCLUSAO.
        ''' </summary>
        Private dATTEMPOJOGOField As Date
        
        Private dATTEMPOCORRIDOField As Date
        
        ''' <summary>
        ''' QTDPONTOA and QTDPONTOB are two separate counters. They have no tie to each other or to
        ''' any other field.
        ''' </summary>
        Private qTDPONTOAField As Integer
        
        Private qTDPONTOBField As Integer
        
        ''' <summary>
        ''' GERALOG and IPADDR hold Order 0 and 1 in all four classes, so these two elements always
        ''' open each record's element sequence.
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
        
        ''' <summary>
        ''' Each class gives its Integer key at Order 2 a different name (PKCODSUBSTITUICAO here),
        ''' so code that looks for the key must use the per-class element name.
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
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=4)>  _
        Public Property CODATLETAENTRADA() As Integer
            Get
                Return Me.cODATLETAENTRADAField
            End Get
            Set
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
        
        ''' <summary>
        ''' Order 9 and 10 here place NOMCTRACESSO before NOMCTRPROCESSO, the reverse of DBBORDERO.
        ''' </summary>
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
        ''' Order 11 and 12 keep the two Date members together here. They are followed by the two
        ''' point counters at 13 and 14.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=11)>  _
        Public Property DATTEMPOJOGO() As Date
            Get
                Return Me.dATTEMPOJOGOField
            End Get
            Set
                Me.dATTEMPOJOGOField = value
                Me.RaisePropertyChanged("DATTEMPOJOGO")
            End Set
        End Property
        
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
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Same synchronous notification as in DBBORDERO. Each class has its own method and event,
        ''' so a listener must subscribe to every instance it wants to watch.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Same pattern again, with Order from 0 to 10. It is the only one of the four classes with a
    ''' fourth String member, DSCPROTESTO, alongside IPADDR and the two control names.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class DBPROTESTOJOGO
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        Private gERALOGField As Boolean
        
        Private iPADDRField As String
        
        Private pKCODPROTESTOJOGOField As Integer
        
        Private cODJOGOField As Integer
        
        ''' <summary>
        ''' CODTIME, CODPROFISSIONALFILIADO and CODATLETA can all be set together or all left at 0.
        ''' The class does not require exactly one of them.
        ''' </summary>
        Private cODTIMEField As Integer
        
        Private cODPROFISSIONALFILIADOField As Integer
        
        Private cODATLETAField As Integer
        
        ''' <summary>
        ''' No length limit or trimming is applied. A Nothing value is left out of the XML while an
        ''' empty string is written as an empty element, so a receiver can tell the two apart.
        ''' </summary>
        Private dSCPROTESTOField As String
        
        Private dATCTRINCLUSAOField As Date
        
        Private nOMCTRACESSOField As String
        
        Private nOMCTRPROCESSOField As String
        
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
        ''' Order 7 puts the only String with no counterpart in the other classes between the
        ''' integer codes and the shared control members.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=7)>  _
        Public Property DSCPROTESTO() As String
            Get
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
        ''' Each assignment raises exactly one event, carrying the property name given in its
        ''' setter. Assigning several properties in a row produces several events, one per
        ''' assignment.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Same pattern, with Order from 0 to 12. Unlike DBSUBSTITUICAO, the two QTD counters and the
    ''' two Date members alternate (QTDPLACAREQUIPEA, DATTEMPOJOGO, QTDPLACAREQUIPEB,
    ''' DATTEMPOCORRIDO), matching the field declaration order here.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class DBPEDIDOTEMPO
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        Private gERALOGField As Boolean
        
        Private iPADDRField As String
        
        ''' <summary>
        ''' The key sits at Order 2 under its own name, as in the other classes. Its default of 0 is
        ''' still serialized.
        ''' </summary>
        Private pKCODPEDIDOTEMPOField As Integer
        
        Private cODJOGOField As Integer
        
        Private cODTIMEField As Integer
        
        Private nUMETAPAField As Integer
        
        Private dATCTRINCLUSAOField As Date
        
        Private nOMCTRACESSOField As String
        
        Private nOMCTRPROCESSOField As String
        
        ''' <summary>
        ''' The two QTDPLACAREQUIPE counters are plain Integers with no check against each other or
        ''' against any other data.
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
        
        ''' <summary>
        ''' Here DATCTRINCLUSAO is at Order 6, earlier than in DBSUBSTITUICAO (8) or DBBORDERO (22).
        ''' Code that writes or parses these elements by position must follow each class's own
        ''' numbers.
        ''' </summary>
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
        ''' Order 9 starts the alternating block of counters and Date values. Inserting a member in
        ''' the middle means renumbering the ones after it to keep every number unique.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=9)>  _
        Public Property QTDPLACAREQUIPEA() As Integer
            Get
                Return Me.qTDPLACAREQUIPEAField
            End Get
            Set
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
        ''' Last in the sequence at Order 12. When never assigned it is sent as Date.MinValue, like
        ''' the other Date members.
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
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Runs every handler before the setter returns, so handler cost adds directly to each
        ''' assignment. An exception in a handler leaves the new field value in place.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
End Namespace
