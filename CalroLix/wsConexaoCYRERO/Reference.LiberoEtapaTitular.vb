' Defines three data classes whose instances carry records as typed properties that XmlSerializer
' reads and writes as XML elements in a fixed order. Each property setter writes a private backing
' field and then calls its class's RaisePropertyChanged, which fires the INotifyPropertyChanged
' event so that any attached listener learns which property changed. The classes share no state
' and need no particular call order: a caller creates or receives an instance, sets or reads
' properties, and the element sequence comes only from each property's Order value. All three
' classes repeat the GERALOG, IPADDR, DATCTRINCLUSAO, NOMCTRACESSO and NOMCTRPROCESSO members
' alongside their own codes, counts and dates.
Option Strict On
Option Explicit On


Namespace wsConexaoCYRERO
    
    ''' <summary>
    ''' Serializable and XmlType mark the class for serialization and put its elements in the given
    ''' XML namespace. That namespace must match the one in the XML being read, because
    ''' XmlSerializer treats elements from another namespace as unknown and leaves the matching
    ''' properties at their defaults. DebuggerStepThrough makes the debugger step over these
    ''' accessors, and DesignerCategory("code") opens the file in code view instead of a designer.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class DBREDESIGNACAOLIBERO
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Until they are assigned, backing fields hold their type defaults: False, 0, Nothing, or
        ''' the minimum Date. On writing, a Nothing string is left out of the XML, while an
        ''' unassigned Integer or Date is still written as 0 or as the minimum date.
        ''' </summary>
        Private gERALOGField As Boolean
        
        Private iPADDRField As String
        
        Private pKCODREDESIGNACAOLIBEROField As Integer
        
        Private cODANTIGOLIBEROField As Integer
        
        Private cODNOVOLIBEROField As Integer
        
        Private cODJOGOField As Integer
        
        Private nUMETAPAField As Integer
        
        Private qTDPLACAREQUIPEAField As Integer
        
        Private qTDPLACAREQUIPEBField As Integer
        
        Private cODTIMEField As Integer
        
        Private dATCTRINCLUSAOField As Date
        
        Private nOMCTRPROCESSOField As String
        
        Private nOMCTRACESSOField As String
        
        ''' <summary>
        ''' Order sets each element's position in the XML. XmlSerializer rejects a type where some
        ''' public members carry an Order and others do not, so any new property needs its own Order
        ''' value. Here the values run 0 to 12 across the thirteen properties.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property GERALOG() As Boolean
            Get
                ' The getter returns the stored field directly, with no conversion or fallback.
                Return Me.gERALOGField
            End Get
            Set
                ' The setter makes no range, null or format check, so any value is stored as
                ' given, including Nothing for the string properties.
                Me.gERALOGField = value
                ' The field is written before the event is raised, so a handler that reads the
                ' property sees the new value. Because there is no equality test, assigning 5 to
                ' CODJOGO twice sends two notifications. The literal must match the property name
                ' exactly, since the event arguments carry only this string to identify what
                ' changed.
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
        Public Property PKCODREDESIGNACAOLIBERO() As Integer
            Get
                Return Me.pKCODREDESIGNACAOLIBEROField
            End Get
            Set
                ' PKCODREDESIGNACAOLIBERO is stored like any other Integer; nothing here keeps it
                ' unique or positive.
                Me.pKCODREDESIGNACAOLIBEROField = value
                Me.RaisePropertyChanged("PKCODREDESIGNACAOLIBERO")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
        Public Property CODANTIGOLIBERO() As Integer
            Get
                Return Me.cODANTIGOLIBEROField
            End Get
            Set
                ' CODANTIGOLIBERO and CODNOVOLIBERO are independent fields. The class neither
                ' checks that they differ nor relates them to CODTIME.
                Me.cODANTIGOLIBEROField = value
                Me.RaisePropertyChanged("CODANTIGOLIBERO")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=4)>  _
        Public Property CODNOVOLIBERO() As Integer
            Get
                Return Me.cODNOVOLIBEROField
            End Get
            Set
                Me.cODNOVOLIBEROField = value
                Me.RaisePropertyChanged("CODNOVOLIBERO")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=5)>  _
        Public Property CODJOGO() As Integer
            Get
                Return Me.cODJOGOField
            End Get
            Set
                Me.cODJOGOField = value
                Me.RaisePropertyChanged("CODJOGO")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=6)>  _
        Public Property NUMETAPA() As Integer
            Get
                Return Me.nUMETAPAField
            End Get
            Set
                ' NUMETAPA is a bare Integer with no link to a DBETAPA instance in this code; any
                ' relationship between the two is left to the code that fills them.
                Me.nUMETAPAField = value
                Me.RaisePropertyChanged("NUMETAPA")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=7)>  _
        Public Property QTDPLACAREQUIPEA() As Integer
            Get
                Return Me.qTDPLACAREQUIPEAField
            End Get
            Set
                ' QTDPLACAREQUIPEA and QTDPLACAREQUIPEB are stored separately, with no sum,
                ' comparison or sign check, so a negative count is kept and written as given.
                Me.qTDPLACAREQUIPEAField = value
                Me.RaisePropertyChanged("QTDPLACAREQUIPEA")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=8)>  _
        Public Property QTDPLACAREQUIPEB() As Integer
            Get
                Return Me.qTDPLACAREQUIPEBField
            End Get
            Set
                Me.qTDPLACAREQUIPEBField = value
                Me.RaisePropertyChanged("QTDPLACAREQUIPEB")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=9)>  _
        Public Property CODTIME() As Integer
            Get
                Return Me.cODTIMEField
            End Get
            Set
                Me.cODTIMEField = value
                Me.RaisePropertyChanged("CODTIME")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=10)>  _
        Public Property DATCTRINCLUSAO() As Date
            Get
                Return Me.dATCTRINCLUSAOField
            End Get
            Set
                ' DATCTRINCLUSAO is a Date value type and cannot be Nothing. An instance that
                ' never sets it still writes the minimum date rather than leaving the element out.
                Me.dATCTRINCLUSAOField = value
                Me.RaisePropertyChanged("DATCTRINCLUSAO")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=11)>  _
        Public Property NOMCTRPROCESSO() As String
            Get
                Return Me.nOMCTRPROCESSOField
            End Get
            Set
                ' In this class NOMCTRPROCESSO comes before NOMCTRACESSO (Order 11, then 12), the
                ' reverse of the other two classes. Swapping either Order value to match them
                ' would change this class's element sequence.
                Me.nOMCTRPROCESSOField = value
                Me.RaisePropertyChanged("NOMCTRPROCESSO")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=12)>  _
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
        ''' Declaring the event makes Visual Basic create a hidden delegate field named
        ''' PropertyChangedEvent, which RaisePropertyChanged reads. AddHandler combines each new
        ''' subscriber into that delegate, and RemoveHandler removes it.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Every setter in the class funnels through this method, so the notification logic lives
        ''' in one place. It is Protected so that a derived class can raise the event for its own
        ''' properties in the same way.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' The method reads the delegate once into a local before testing it. If another thread
            ' removes the last handler between the test and the call, the local copy still holds
            ' the non-null delegate, so the invocation cannot hit Nothing.
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            ' With no subscribers the delegate is Nothing and only the field assignment takes
            ' effect. This is the case while XmlSerializer fills a newly created instance, because
            ' no caller can have attached a handler to it yet.
            If (Not (propertyChanged) Is Nothing) Then
                ' Each notification allocates a new PropertyChangedEventArgs holding the property
                ' name. Me is passed as the sender, so one handler attached to several instances
                ' can tell which one changed.
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    ''' <summary>
    ''' This class uses the same attributes and setter pattern as the first one, but at thirty-three
    ''' properties (Order 0 to 32) it is the largest of the three.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class DBETAPA
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' These fields have no constructor or initializer, so a fresh DBETAPA writes 0 for every
        ''' code and count and the minimum date for each of its five Date elements.
        ''' </summary>
        Private gERALOGField As Boolean
        
        Private iPADDRField As String
        
        Private pKCODETAPAField As Integer
        
        Private nUMETAPAField As Integer
        
        Private cODJOGOField As Integer
        
        Private cODTIMESAQUEField As Integer
        
        ''' <summary>
        ''' The twelve CODATLETA values are separate Integer fields rather than an array, so each
        ''' becomes its own element. Nothing here checks that they are distinct, non-zero, or linked
        ''' to CODTIMEA or CODTIMEB.
        ''' </summary>
        Private cODATLETA1AField As Integer
        
        Private cODATLETA2AField As Integer
        
        Private cODATLETA3AField As Integer
        
        Private cODATLETA4AField As Integer
        
        Private cODATLETA5AField As Integer
        
        Private cODATLETA6AField As Integer
        
        ''' <summary>
        ''' DATINICIO and DATFIM are independent: the class does not require DATFIM to fall after
        ''' DATINICIO, and both are written even when they are unset.
        ''' </summary>
        Private dATINICIOField As Date
        
        Private dATFIMField As Date
        
        Private cODATLETA1BField As Integer
        
        Private cODATLETA2BField As Integer
        
        Private cODATLETA3BField As Integer
        
        Private cODATLETA4BField As Integer
        
        Private cODATLETA5BField As Integer
        
        Private cODATLETA6BField As Integer
        
        Private cODTIMEAField As Integer
        
        Private cODTIMEBField As Integer
        
        ''' <summary>
        ''' CODTIMESAQUE, CODTIMEA, CODTIMEB, CODTIMEESQUERDA and CODTIMEDIREITA are five unrelated
        ''' Integers. Nothing here checks that the ESQUERDA, DIREITA or SAQUE code equals the A or B
        ''' code.
        ''' </summary>
        Private cODTIMEESQUERDAField As Integer
        
        Private cODTIMEDIREITAField As Integer
        
        Private dATCTRINCLUSAOField As Date
        
        Private nOMCTRACESSOField As String
        
        Private nOMCTRPROCESSOField As String
        
        Private qTDACRESCIMOField As Integer
        
        Private dATENTRADAVISITANTEField As Date
        
        Private dATENTRADAMANDANTEField As Date
        
        Private qTDATRASOMANDANTEField As Integer
        
        Private qTDATRASOVISITANTEField As Integer
        
        Private qTDATRASOINICIOField As Integer
        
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
        Public Property PKCODETAPA() As Integer
            Get
                Return Me.pKCODETAPAField
            End Get
            Set
                Me.pKCODETAPAField = value
                Me.RaisePropertyChanged("PKCODETAPA")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
        Public Property NUMETAPA() As Integer
            Get
                Return Me.nUMETAPAField
            End Get
            Set
                Me.nUMETAPAField = value
                Me.RaisePropertyChanged("NUMETAPA")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=4)>  _
        Public Property CODJOGO() As Integer
            Get
                Return Me.cODJOGOField
            End Get
            Set
                Me.cODJOGOField = value
                Me.RaisePropertyChanged("CODJOGO")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=5)>  _
        Public Property CODTIMESAQUE() As Integer
            Get
                Return Me.cODTIMESAQUEField
            End Get
            Set
                Me.cODTIMESAQUEField = value
                Me.RaisePropertyChanged("CODTIMESAQUE")
            End Set
        End Property
        
        ''' <summary>
        ''' CODATLETA1A to CODATLETA6A take Order 6 to 11 in numeric sequence, so the six A codes
        ''' are written consecutively.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=6)>  _
        Public Property CODATLETA1A() As Integer
            Get
                Return Me.cODATLETA1AField
            End Get
            Set
                Me.cODATLETA1AField = value
                Me.RaisePropertyChanged("CODATLETA1A")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=7)>  _
        Public Property CODATLETA2A() As Integer
            Get
                Return Me.cODATLETA2AField
            End Get
            Set
                Me.cODATLETA2AField = value
                Me.RaisePropertyChanged("CODATLETA2A")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=8)>  _
        Public Property CODATLETA3A() As Integer
            Get
                Return Me.cODATLETA3AField
            End Get
            Set
                Me.cODATLETA3AField = value
                Me.RaisePropertyChanged("CODATLETA3A")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=9)>  _
        Public Property CODATLETA4A() As Integer
            Get
                Return Me.cODATLETA4AField
            End Get
            Set
                Me.cODATLETA4AField = value
                Me.RaisePropertyChanged("CODATLETA4A")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=10)>  _
        Public Property CODATLETA5A() As Integer
            Get
                Return Me.cODATLETA5AField
            End Get
            Set
                Me.cODATLETA5AField = value
                Me.RaisePropertyChanged("CODATLETA5A")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=11)>  _
        Public Property CODATLETA6A() As Integer
            Get
                Return Me.cODATLETA6AField
            End Get
            Set
                Me.cODATLETA6AField = value
                Me.RaisePropertyChanged("CODATLETA6A")
            End Set
        End Property
        
        ''' <summary>
        ''' DATINICIO and DATFIM take Order 12 and 13, after CODATLETA6A (11) and before CODATLETA1B
        ''' (14). The two date elements therefore sit between the A and B codes in the XML; the
        ''' Order value decides this, not any grouping by name.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=12)>  _
        Public Property DATINICIO() As Date
            Get
                Return Me.dATINICIOField
            End Get
            Set
                Me.dATINICIOField = value
                Me.RaisePropertyChanged("DATINICIO")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=13)>  _
        Public Property DATFIM() As Date
            Get
                Return Me.dATFIMField
            End Get
            Set
                Me.dATFIMField = value
                Me.RaisePropertyChanged("DATFIM")
            End Set
        End Property
        
        ''' <summary>
        ''' CODATLETA1B to CODATLETA6B take Order 14 to 19, so renumbering any of them would shift
        ''' the positions of the elements that follow.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=14)>  _
        Public Property CODATLETA1B() As Integer
            Get
                Return Me.cODATLETA1BField
            End Get
            Set
                Me.cODATLETA1BField = value
                Me.RaisePropertyChanged("CODATLETA1B")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=15)>  _
        Public Property CODATLETA2B() As Integer
            Get
                Return Me.cODATLETA2BField
            End Get
            Set
                Me.cODATLETA2BField = value
                Me.RaisePropertyChanged("CODATLETA2B")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=16)>  _
        Public Property CODATLETA3B() As Integer
            Get
                Return Me.cODATLETA3BField
            End Get
            Set
                Me.cODATLETA3BField = value
                Me.RaisePropertyChanged("CODATLETA3B")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=17)>  _
        Public Property CODATLETA4B() As Integer
            Get
                Return Me.cODATLETA4BField
            End Get
            Set
                Me.cODATLETA4BField = value
                Me.RaisePropertyChanged("CODATLETA4B")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=18)>  _
        Public Property CODATLETA5B() As Integer
            Get
                Return Me.cODATLETA5BField
            End Get
            Set
                Me.cODATLETA5BField = value
                Me.RaisePropertyChanged("CODATLETA5B")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=19)>  _
        Public Property CODATLETA6B() As Integer
            Get
                Return Me.cODATLETA6BField
            End Get
            Set
                Me.cODATLETA6BField = value
                Me.RaisePropertyChanged("CODATLETA6B")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=20)>  _
        Public Property CODTIMEA() As Integer
            Get
                Return Me.cODTIMEAField
            End Get
            Set
                Me.cODTIMEAField = value
                Me.RaisePropertyChanged("CODTIMEA")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=21)>  _
        Public Property CODTIMEB() As Integer
            Get
                Return Me.cODTIMEBField
            End Get
            Set
                Me.cODTIMEBField = value
                Me.RaisePropertyChanged("CODTIMEB")
            End Set
        End Property
        
        ''' <summary>
        ''' CODTIMEESQUERDA and CODTIMEDIREITA take Order 22 and 23, directly after CODTIMEA and
        ''' CODTIMEB at 20 and 21.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=22)>  _
        Public Property CODTIMEESQUERDA() As Integer
            Get
                Return Me.cODTIMEESQUERDAField
            End Get
            Set
                Me.cODTIMEESQUERDAField = value
                Me.RaisePropertyChanged("CODTIMEESQUERDA")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=23)>  _
        Public Property CODTIMEDIREITA() As Integer
            Get
                Return Me.cODTIMEDIREITAField
            End Get
            Set
                Me.cODTIMEDIREITAField = value
                Me.RaisePropertyChanged("CODTIMEDIREITA")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=24)>  _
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
        ''' Here NOMCTRACESSO precedes NOMCTRPROCESSO (Order 25, then 26), the opposite of
        ''' DBREDESIGNACAOLIBERO. The difference affects only element position, not the values
        ''' stored.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=25)>  _
        Public Property NOMCTRACESSO() As String
            Get
                Return Me.nOMCTRACESSOField
            End Get
            Set
                Me.nOMCTRACESSOField = value
                Me.RaisePropertyChanged("NOMCTRACESSO")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=26)>  _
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
        ''' QTDACRESCIMO and the three QTDATRASO counts are plain Integers with no range check. Zero
        ''' is indistinguishable from never set, and negative values pass through unchanged.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=27)>  _
        Public Property QTDACRESCIMO() As Integer
            Get
                Return Me.qTDACRESCIMOField
            End Get
            Set
                Me.qTDACRESCIMOField = value
                Me.RaisePropertyChanged("QTDACRESCIMO")
            End Set
        End Property
        
        ''' <summary>
        ''' DATENTRADAVISITANTE (Order 28) comes before DATENTRADAMANDANTE (Order 29). The QTDATRASO
        ''' counts after them are stored separately and are not computed from these dates here.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=28)>  _
        Public Property DATENTRADAVISITANTE() As Date
            Get
                Return Me.dATENTRADAVISITANTEField
            End Get
            Set
                Me.dATENTRADAVISITANTEField = value
                Me.RaisePropertyChanged("DATENTRADAVISITANTE")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=29)>  _
        Public Property DATENTRADAMANDANTE() As Date
            Get
                Return Me.dATENTRADAMANDANTEField
            End Get
            Set
                Me.dATENTRADAMANDANTEField = value
                Me.RaisePropertyChanged("DATENTRADAMANDANTE")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=30)>  _
        Public Property QTDATRASOMANDANTE() As Integer
            Get
                Return Me.qTDATRASOMANDANTEField
            End Get
            Set
                Me.qTDATRASOMANDANTEField = value
                Me.RaisePropertyChanged("QTDATRASOMANDANTE")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=31)>  _
        Public Property QTDATRASOVISITANTE() As Integer
            Get
                Return Me.qTDATRASOVISITANTEField
            End Get
            Set
                Me.qTDATRASOVISITANTEField = value
                Me.RaisePropertyChanged("QTDATRASOVISITANTE")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=32)>  _
        Public Property QTDATRASOINICIO() As Integer
            Get
                Return Me.qTDATRASOINICIOField
            End Get
            Set
                Me.qTDATRASOINICIOField = value
                Me.RaisePropertyChanged("QTDATRASOINICIO")
            End Set
        End Property
        
        ''' <summary>
        ''' This event is declared separately in each class; subscribing to one class's instances
        ''' does not receive notifications from the other classes.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' This copy follows the first class's version, so a change to the notification pattern has
        ''' to be made in all three classes.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' Snapshotting PropertyChangedEvent before the null test keeps a concurrent
            ' RemoveHandler from turning the delegate into Nothing between the test and the call.
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                ' The handlers run synchronously on the thread that called the setter, so a slow
                ' handler delays the assignment call that triggered it.
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    ''' <summary>
    ''' DBTITULARPEDIDOTEMPO has eight properties with Order 0 to 7. The first two and the last
    ''' three repeat the shared members, leaving three members specific to this class.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class DBTITULARPEDIDOTEMPO
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        Private gERALOGField As Boolean
        
        Private iPADDRField As String
        
        ''' <summary>
        ''' PKCODTITULARPEDIDOTEMPO, CODPEDIDOTEMPO and CODESCALACAOJOGO are plain Integers. The
        ''' class does no lookup or cross-check, so a code that refers to nothing is stored and
        ''' written as given.
        ''' </summary>
        Private pKCODTITULARPEDIDOTEMPOField As Integer
        
        Private cODPEDIDOTEMPOField As Integer
        
        Private cODESCALACAOJOGOField As Integer
        
        ''' <summary>
        ''' As in the other classes, DATCTRINCLUSAO is always written, showing the minimum date when
        ''' it was never assigned.
        ''' </summary>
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
        
        ''' <summary>
        ''' The three codes sit at Order 2, 3 and 4 between IPADDR and DATCTRINCLUSAO. Inserting a
        ''' property among them means renumbering every later Order value to keep the sequence
        ''' unique and increasing.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
        Public Property PKCODTITULARPEDIDOTEMPO() As Integer
            Get
                Return Me.pKCODTITULARPEDIDOTEMPOField
            End Get
            Set
                Me.pKCODTITULARPEDIDOTEMPOField = value
                Me.RaisePropertyChanged("PKCODTITULARPEDIDOTEMPO")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
        Public Property CODPEDIDOTEMPO() As Integer
            Get
                Return Me.cODPEDIDOTEMPOField
            End Get
            Set
                Me.cODPEDIDOTEMPOField = value
                Me.RaisePropertyChanged("CODPEDIDOTEMPO")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=4)>  _
        Public Property CODESCALACAOJOGO() As Integer
            Get
                Return Me.cODESCALACAOJOGOField
            End Get
            Set
                Me.cODESCALACAOJOGOField = value
                Me.RaisePropertyChanged("CODESCALACAOJOGO")
            End Set
        End Property
        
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
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=6)>  _
        Public Property NOMCTRACESSO() As String
            Get
                Return Me.nOMCTRACESSOField
            End Get
            Set
                ' NOMCTRACESSO at Order 6 precedes NOMCTRPROCESSO at Order 7, matching DBETAPA's
                ' sequence rather than DBREDESIGNACAOLIBERO's.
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
        ''' The event is public and uses the standard PropertyChangedEventHandler signature, so any
        ''' listener can subscribe with AddHandler.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' Reading the hidden PropertyChangedEvent field once gives a stable delegate for the
            ' null test and the call that follows.
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                ' This is the only point where listeners run, and it happens after the field has
                ' already been written. If a handler throws, the exception propagates out of the
                ' setter, but the new value stays stored.
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
End Namespace
