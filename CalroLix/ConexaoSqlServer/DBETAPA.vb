' Plain data record that carries one row's values to and from XML, with change notification for
' anything bound to it. Each public property wraps a private backing field, and every setter
' stores the value and then calls RaisePropertyChanged with the property's own name. The
' XmlElement Order values fix the sequence of child elements that XmlSerializer writes, numbered
' from 0 through 32 with no gaps. Option Strict Off lets callers assign values that need implicit
' narrowing conversions to these properties without a compile error.
Option Strict Off
Option Explicit On

Imports System.ComponentModel

Namespace ConexaoSqlServer

''' <summary>
''' Serializable permits runtime binary serialization of the fields, and DebuggerStepThrough makes
''' the debugger step over the trivial accessors. DesignerCategory("code") keeps Visual Studio from
''' opening the class in a designer. XmlType puts the type in the XML namespace shown, so the peer
''' that reads or writes this XML must use the same namespace string.
''' </summary>
<System.SerializableAttribute(), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")> _
Public Class DBETAPA
    Inherits Object
    Implements INotifyPropertyChanged

    ''' <summary>
    ''' The backing fields are read and written only through the matching properties below, so each
    ''' change goes through a setter that raises PropertyChanged. A new instance starts with False,
    ''' Nothing, 0 or Date.MinValue in every field.
    ''' </summary>
    Private gERALOGField As Boolean

    ''' <summary>
    ''' Stays Nothing until set, and XmlSerializer leaves out a Nothing string element instead of
    ''' writing an empty one.
    ''' </summary>
    Private iPADDRField As String

    ''' <summary>
    ''' Integer fields have no "Specified" companion, so each one is always written to the XML, even
    ''' when it still holds 0.
    ''' </summary>
    Private pKCODETAPAField As Integer

    Private nUMETAPAField As Integer

    Private cODJOGOField As Integer

    Private cODTIMESAQUEField As Integer

    Private cODATLETA1AField As Integer

    Private cODATLETA2AField As Integer

    Private cODATLETA3AField As Integer

    Private cODATLETA4AField As Integer

    Private cODATLETA5AField As Integer

    Private cODATLETA6AField As Integer

    ''' <summary>
    ''' An unset Date holds Date.MinValue and is still serialized as an xs:dateTime element, so a
    ''' reader cannot tell unset from set by the element's presence.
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

    ''' <summary>
    ''' Every property carries an explicit Order. If a new property is added without one,
    ''' XmlSerializer rejects the type because ordered and unordered members cannot be mixed.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(Order:=0)> _
    Public Property GERALOG() As Boolean
        Get
            Return Me.gERALOGField
        End Get
        Set(ByVal value As Boolean)
            ' The setter stores the value and raises the event without first comparing old and new
            ' values. Assigning True twice therefore raises two PropertyChanged events, both named
            ' "GERALOG".
            Me.gERALOGField = value
            ' The string passed must match the property name exactly. Bindings that listen for
            ' "GERALOG" do not refresh when a different name is raised.
            Me.RaisePropertyChanged("GERALOG")
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Order:=1)> _
    Public Property IPADDR() As String
        Get
            Return Me.iPADDRField
        End Get
        Set(ByVal value As String)
            ' Any string is accepted, including Nothing or text in any format, because the setter
            ' does no parsing or validation.
            Me.iPADDRField = value
            Me.RaisePropertyChanged("IPADDR")
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Order:=2)> _
    Public Property PKCODETAPA() As Integer
        Get
            Return Me.pKCODETAPAField
        End Get
        Set(ByVal value As Integer)
            Me.pKCODETAPAField = value
            Me.RaisePropertyChanged("PKCODETAPA")
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Order:=3)> _
    Public Property NUMETAPA() As Integer
        Get
            Return Me.nUMETAPAField
        End Get
        Set(ByVal value As Integer)
            Me.nUMETAPAField = value
            Me.RaisePropertyChanged("NUMETAPA")
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Order:=4)> _
    Public Property CODJOGO() As Integer
        Get
            Return Me.cODJOGOField
        End Get
        Set(ByVal value As Integer)
            Me.cODJOGOField = value
            Me.RaisePropertyChanged("CODJOGO")
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Order:=5)> _
    Public Property CODTIMESAQUE() As Integer
        Get
            Return Me.cODTIMESAQUEField
        End Get
        Set(ByVal value As Integer)
            Me.cODTIMESAQUEField = value
            Me.RaisePropertyChanged("CODTIMESAQUE")
        End Set
    End Property

    ''' <summary>
    ''' The six "A" integers occupy Order 6 to 11 in numeric sequence, and the six "B" integers
    ''' occupy Order 14 to 19.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(Order:=6)> _
    Public Property CODATLETA1A() As Integer
        Get
            Return Me.cODATLETA1AField
        End Get
        Set(ByVal value As Integer)
            Me.cODATLETA1AField = value
            Me.RaisePropertyChanged("CODATLETA1A")
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Order:=7)> _
    Public Property CODATLETA2A() As Integer
        Get
            Return Me.cODATLETA2AField
        End Get
        Set(ByVal value As Integer)
            Me.cODATLETA2AField = value
            Me.RaisePropertyChanged("CODATLETA2A")
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Order:=8)> _
    Public Property CODATLETA3A() As Integer
        Get
            Return Me.cODATLETA3AField
        End Get
        Set(ByVal value As Integer)
            Me.cODATLETA3AField = value
            Me.RaisePropertyChanged("CODATLETA3A")
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Order:=9)> _
    Public Property CODATLETA4A() As Integer
        Get
            Return Me.cODATLETA4AField
        End Get
        Set(ByVal value As Integer)
            Me.cODATLETA4AField = value
            Me.RaisePropertyChanged("CODATLETA4A")
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Order:=10)> _
    Public Property CODATLETA5A() As Integer
        Get
            Return Me.cODATLETA5AField
        End Get
        Set(ByVal value As Integer)
            Me.cODATLETA5AField = value
            Me.RaisePropertyChanged("CODATLETA5A")
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Order:=11)> _
    Public Property CODATLETA6A() As Integer
        Get
            Return Me.cODATLETA6AField
        End Get
        Set(ByVal value As Integer)
            Me.cODATLETA6AField = value
            Me.RaisePropertyChanged("CODATLETA6A")
        End Set
    End Property

    ''' <summary>
    ''' With Order 12 and 13, the two Date elements are written between the "A" group (ending at 11)
    ''' and the "B" group (starting at 14), not after all the integers.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(Order:=12)> _
    Public Property DATINICIO() As Date
        Get
            Return Me.dATINICIOField
        End Get
        Set(ByVal value As Date)
            Me.dATINICIOField = value
            Me.RaisePropertyChanged("DATINICIO")
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Order:=13)> _
    Public Property DATFIM() As Date
        Get
            Return Me.dATFIMField
        End Get
        Set(ByVal value As Date)
            ' No setter relates DATFIM to DATINICIO, so any pair of dates is stored as given.
            Me.dATFIMField = value
            Me.RaisePropertyChanged("DATFIM")
        End Set
    End Property

    ''' <summary>
    ''' This block repeats the pattern of the "A" block at the same relative positions: 1B is Order
    ''' 14, eight above 1A's Order 6.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(Order:=14)> _
    Public Property CODATLETA1B() As Integer
        Get
            Return Me.cODATLETA1BField
        End Get
        Set(ByVal value As Integer)
            Me.cODATLETA1BField = value
            Me.RaisePropertyChanged("CODATLETA1B")
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Order:=15)> _
    Public Property CODATLETA2B() As Integer
        Get
            Return Me.cODATLETA2BField
        End Get
        Set(ByVal value As Integer)
            Me.cODATLETA2BField = value
            Me.RaisePropertyChanged("CODATLETA2B")
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Order:=16)> _
    Public Property CODATLETA3B() As Integer
        Get
            Return Me.cODATLETA3BField
        End Get
        Set(ByVal value As Integer)
            Me.cODATLETA3BField = value
            Me.RaisePropertyChanged("CODATLETA3B")
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Order:=17)> _
    Public Property CODATLETA4B() As Integer
        Get
            Return Me.cODATLETA4BField
        End Get
        Set(ByVal value As Integer)
            Me.cODATLETA4BField = value
            Me.RaisePropertyChanged("CODATLETA4B")
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Order:=18)> _
    Public Property CODATLETA5B() As Integer
        Get
            Return Me.cODATLETA5BField
        End Get
        Set(ByVal value As Integer)
            Me.cODATLETA5BField = value
            Me.RaisePropertyChanged("CODATLETA5B")
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Order:=19)> _
    Public Property CODATLETA6B() As Integer
        Get
            Return Me.cODATLETA6BField
        End Get
        Set(ByVal value As Integer)
            Me.cODATLETA6BField = value
            Me.RaisePropertyChanged("CODATLETA6B")
        End Set
    End Property

    ''' <summary>
    ''' CODTIMEA and CODTIMEB (Order 20 and 21) are independent integers. Nothing here stops them
    ''' from holding the same value or 0.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(Order:=20)> _
    Public Property CODTIMEA() As Integer
        Get
            Return Me.cODTIMEAField
        End Get
        Set(ByVal value As Integer)
            Me.cODTIMEAField = value
            Me.RaisePropertyChanged("CODTIMEA")
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Order:=21)> _
    Public Property CODTIMEB() As Integer
        Get
            Return Me.cODTIMEBField
        End Get
        Set(ByVal value As Integer)
            Me.cODTIMEBField = value
            Me.RaisePropertyChanged("CODTIMEB")
        End Set
    End Property

    ''' <summary>
    ''' CODTIMEESQUERDA and CODTIMEDIREITA are stored separately from CODTIMEA and CODTIMEB, and no
    ''' setter keeps the two pairs consistent with each other.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(Order:=22)> _
    Public Property CODTIMEESQUERDA() As Integer
        Get
            Return Me.cODTIMEESQUERDAField
        End Get
        Set(ByVal value As Integer)
            Me.cODTIMEESQUERDAField = value
            Me.RaisePropertyChanged("CODTIMEESQUERDA")
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Order:=23)> _
    Public Property CODTIMEDIREITA() As Integer
        Get
            Return Me.cODTIMEDIREITAField
        End Get
        Set(ByVal value As Integer)
            Me.cODTIMEDIREITAField = value
            Me.RaisePropertyChanged("CODTIMEDIREITA")
        End Set
    End Property

    ''' <summary>
    ''' DATCTRINCLUSAO at Order 24 is followed by the two strings at 25 and 26. Those strings, like
    ''' IPADDR, are omitted from the XML while Nothing.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(Order:=24)> _
    Public Property DATCTRINCLUSAO() As Date
        Get
            Return Me.dATCTRINCLUSAOField
        End Get
        Set(ByVal value As Date)
            Me.dATCTRINCLUSAOField = value
            Me.RaisePropertyChanged("DATCTRINCLUSAO")
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Order:=25)> _
    Public Property NOMCTRACESSO() As String
        Get
            Return Me.nOMCTRACESSOField
        End Get
        Set(ByVal value As String)
            Me.nOMCTRACESSOField = value
            Me.RaisePropertyChanged("NOMCTRACESSO")
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Order:=26)> _
    Public Property NOMCTRPROCESSO() As String
        Get
            Return Me.nOMCTRPROCESSOField
        End Get
        Set(ByVal value As String)
            Me.nOMCTRPROCESSOField = value
            Me.RaisePropertyChanged("NOMCTRPROCESSO")
        End Set
    End Property

    ''' <summary>
    ''' Like every integer here, the setter accepts any value, including negative ones.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(Order:=27)> _
    Public Property QTDACRESCIMO() As Integer
        Get
            Return Me.qTDACRESCIMOField
        End Get
        Set(ByVal value As Integer)
            Me.qTDACRESCIMOField = value
            Me.RaisePropertyChanged("QTDACRESCIMO")
        End Set
    End Property

    ''' <summary>
    ''' The two Date properties at Order 28 and 29 follow the same default rule as the others: left
    ''' unset, they serialize as Date.MinValue.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(Order:=28)> _
    Public Property DATENTRADAVISITANTE() As Date
        Get
            Return Me.dATENTRADAVISITANTEField
        End Get
        Set(ByVal value As Date)
            Me.dATENTRADAVISITANTEField = value
            Me.RaisePropertyChanged("DATENTRADAVISITANTE")
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Order:=29)> _
    Public Property DATENTRADAMANDANTE() As Date
        Get
            Return Me.dATENTRADAMANDANTEField
        End Get
        Set(ByVal value As Date)
            Me.dATENTRADAMANDANTEField = value
            Me.RaisePropertyChanged("DATENTRADAMANDANTE")
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Order:=30)> _
    Public Property QTDATRASOMANDANTE() As Integer
        Get
            Return Me.qTDATRASOMANDANTEField
        End Get
        Set(ByVal value As Integer)
            Me.qTDATRASOMANDANTEField = value
            Me.RaisePropertyChanged("QTDATRASOMANDANTE")
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Order:=31)> _
    Public Property QTDATRASOVISITANTE() As Integer
        Get
            Return Me.qTDATRASOVISITANTEField
        End Get
        Set(ByVal value As Integer)
            Me.qTDATRASOVISITANTEField = value
            Me.RaisePropertyChanged("QTDATRASOVISITANTE")
        End Set
    End Property

    ''' <summary>
    ''' This property holds the highest Order, 32. A property appended after it should take Order 33
    ''' to keep the sequence unbroken.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(Order:=32)> _
    Public Property QTDATRASOINICIO() As Integer
        Get
            Return Me.qTDATRASOINICIOField
        End Get
        Set(ByVal value As Integer)
            Me.qTDATRASOINICIOField = value
            Me.RaisePropertyChanged("QTDATRASOINICIO")
        End Set
    End Property

    ''' <summary>
    ''' A single event serves all 33 properties, and listeners tell the changes apart by
    ''' PropertyChangedEventArgs.PropertyName.
    ''' </summary>
    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

    ''' <summary>
    ''' Protected, so only this class or a subclass can raise the event. Every setter above routes
    ''' through here with its own property name.
    ''' </summary>
    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        ' In Visual Basic, RaiseEvent does nothing when no handler is attached, so the setters
        ' need no null check. XmlSerializer fills objects through these setters, so any handler
        ' already attached also fires during deserialization.
        RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
    End Sub
End Class

End Namespace
