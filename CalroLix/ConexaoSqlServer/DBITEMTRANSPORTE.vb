' Holds one record as ten public properties that XmlSerializer reads and writes as child elements
' in the sequence set by their Order values, 0 through 9. Each setter stores into its own private
' field and then calls RaisePropertyChanged, which fires the INotifyPropertyChanged event with the
' property's name so that any listener hears of each assignment. The fields share no state and no
' call order is required. A new instance holds the type defaults, False, Nothing, 0, 0D and
' Date.MinValue, until a setter or the deserializer fills them.
Imports System.Xml.Serialization

Namespace ConexaoSqlServer
<Serializable(), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"), _
 DebuggerStepThrough(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 XmlType([Namespace]:="http://tempuri.org/")> _
Partial Public Class DBITEMTRANSPORTE
    Inherits Object
    Implements System.ComponentModel.INotifyPropertyChanged

    ''' <summary>
    ''' Backs GERALOG; a Boolean starts False and, as a value type, is always written by the
    ''' serializer even when never set.
    ''' </summary>
    Private gERALOGField As Boolean

    ''' <summary>
    ''' Backs IPADDR; it stays Nothing until assigned, and XmlSerializer leaves a Nothing string out
    ''' of the output rather than writing an empty element.
    ''' </summary>
    Private iPADDRField As String

    Private pKCODITEMTRANSPORTEField As Integer

    Private cODTIPOTRANSPORTEField As Integer

    ''' <summary>
    ''' Decimal keeps the amount exact in base ten, so 0.1D plus 0.2D stays 0.3D where a Double
    ''' would drift.
    ''' </summary>
    Private vLRTRANSPORTEField As Decimal

    Private qTDQUILOMETRAGEMField As Integer

    ''' <summary>
    ''' A Date cannot be Nothing, so an unset value reads and serializes as Date.MinValue, midnight
    ''' on 1 January of year 1.
    ''' </summary>
    Private dATCTRINCLUSAOField As Date

    Private nOMCTRACESSOField As String

    Private nOMCTRPROCESSOField As String

    Private cODTAXAARBITRAGEMField As Integer

    ''' <summary>
    ''' Order numbers must stay unique; a new property should take 10 so that XML written in the
    ''' current sequence still reads in order.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(Order:=0)> _
    Public Property GERALOG() As Boolean
        Get
            Return Me.gERALOGField
        End Get
        Set(ByVal value As Boolean)
            ' The field is written before the event fires, so a handler reading GERALOG already
            ' sees the new value; with no equality check, assigning True twice raises two
            ' notifications.
            Me.gERALOGField = value
            ' The literal must match the property name exactly, or bindings listening for
            ' "GERALOG" never refresh.
            Me.RaisePropertyChanged("GERALOG")
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Order:=1)> _
    Public Property IPADDR() As String
        Get
            Return Me.iPADDRField
        End Get
        Set(ByVal value As String)
            Me.iPADDRField = value
            Me.RaisePropertyChanged("IPADDR")
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Order:=2)> _
    Public Property PKCODITEMTRANSPORTE() As Integer
        Get
            Return Me.pKCODITEMTRANSPORTEField
        End Get
        Set(ByVal value As Integer)
            Me.pKCODITEMTRANSPORTEField = value
            Me.RaisePropertyChanged("PKCODITEMTRANSPORTE")
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Order:=3)> _
    Public Property CODTIPOTRANSPORTE() As Integer
        Get
            Return Me.cODTIPOTRANSPORTEField
        End Get
        Set(ByVal value As Integer)
            Me.cODTIPOTRANSPORTEField = value
            Me.RaisePropertyChanged("CODTIPOTRANSPORTE")
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Order:=4)> _
    Public Property VLRTRANSPORTE() As Decimal
        Get
            Return Me.vLRTRANSPORTEField
        End Get
        Set(ByVal value As Decimal)
            ' Setting 150.75D stores 150.75 and then raises PropertyChanged with "VLRTRANSPORTE";
            ' if a handler throws, the caller gets the exception but the new value is already
            ' kept.
            Me.vLRTRANSPORTEField = value
            Me.RaisePropertyChanged("VLRTRANSPORTE")
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Order:=5)> _
    Public Property QTDQUILOMETRAGEM() As Integer
        Get
            Return Me.qTDQUILOMETRAGEMField
        End Get
        Set(ByVal value As Integer)
            Me.qTDQUILOMETRAGEMField = value
            Me.RaisePropertyChanged("QTDQUILOMETRAGEM")
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Order:=6)> _
    Public Property DATCTRINCLUSAO() As Date
        Get
            Return Me.dATCTRINCLUSAOField
        End Get
        Set(ByVal value As Date)
            Me.dATCTRINCLUSAOField = value
            Me.RaisePropertyChanged("DATCTRINCLUSAO")
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Order:=7)> _
    Public Property NOMCTRACESSO() As String
        Get
            Return Me.nOMCTRACESSOField
        End Get
        Set(ByVal value As String)
            Me.nOMCTRACESSOField = value
            Me.RaisePropertyChanged("NOMCTRACESSO")
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Order:=8)> _
    Public Property NOMCTRPROCESSO() As String
        Get
            Return Me.nOMCTRPROCESSOField
        End Get
        Set(ByVal value As String)
            Me.nOMCTRPROCESSOField = value
            Me.RaisePropertyChanged("NOMCTRPROCESSO")
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Order:=9)> _
    Public Property CODTAXAARBITRAGEM() As Integer
        Get
            Return Me.cODTAXAARBITRAGEMField
        End Get
        Set(ByVal value As Integer)
            Me.cODTAXAARBITRAGEMField = value
            Me.RaisePropertyChanged("CODTAXAARBITRAGEM")
        End Set
    End Property

    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    ''' <summary>
    ''' Protected so a derived class can notify for its own members; RaiseEvent does nothing when no
    ''' handler is attached, so setters run without error on an instance nobody listens to,
    ''' including during deserialization.
    ''' </summary>
    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
End Class
End Namespace
