' Small record with eight properties that crosses the XML boundary and reports every property
' assignment through PropertyChanged. Each property reads and writes one private field, with
' XmlElement Order 0 to 7 fixing the element sequence, and each setter stores the value before
' naming itself to RaisePropertyChanged.
Option Strict Off
Option Explicit On

Imports System.ComponentModel

Namespace ConexaoSqlServer

''' <summary>
''' Class attributes match the other records, so this type lives in the same XML namespace as they
''' do.
''' </summary>
<System.SerializableAttribute(), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")> _
Public Class DBTITULARPEDIDOTEMPO
    Inherits Object
    Implements INotifyPropertyChanged

    Private gERALOGField As Boolean

    Private iPADDRField As String

    ''' <summary>
    ''' The three integer fields default to 0 and are always written to the XML, while the two
    ''' strings default to Nothing and are left out until assigned.
    ''' </summary>
    Private pKCODTITULARPEDIDOTEMPOField As Integer

    Private cODPEDIDOTEMPOField As Integer

    Private cODESCALACAOJOGOField As Integer

    Private dATCTRINCLUSAOField As Date

    Private nOMCTRACESSOField As String

    Private nOMCTRPROCESSOField As String

    <System.Xml.Serialization.XmlElementAttribute(Order:=0)> _
    Public Property GERALOG() As Boolean
        Get
            Return Me.gERALOGField
        End Get
        Set(ByVal value As Boolean)
            Me.gERALOGField = value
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

    ''' <summary>
    ''' Order 2 follows GERALOG (0) and IPADDR (1), the same two leading elements that the other
    ''' record classes use.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(Order:=2)> _
    Public Property PKCODTITULARPEDIDOTEMPO() As Integer
        Get
            Return Me.pKCODTITULARPEDIDOTEMPOField
        End Get
        Set(ByVal value As Integer)
            Me.pKCODTITULARPEDIDOTEMPOField = value
            Me.RaisePropertyChanged("PKCODTITULARPEDIDOTEMPO")
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Order:=3)> _
    Public Property CODPEDIDOTEMPO() As Integer
        Get
            Return Me.cODPEDIDOTEMPOField
        End Get
        Set(ByVal value As Integer)
            Me.cODPEDIDOTEMPOField = value
            Me.RaisePropertyChanged("CODPEDIDOTEMPO")
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Order:=4)> _
    Public Property CODESCALACAOJOGO() As Integer
        Get
            Return Me.cODESCALACAOJOGOField
        End Get
        Set(ByVal value As Integer)
            ' No setter checks that CODPEDIDOTEMPO or CODESCALACAOJOGO refers to an existing
            ' value, so 0 or any other integer is stored as given.
            Me.cODESCALACAOJOGOField = value
            Me.RaisePropertyChanged("CODESCALACAOJOGO")
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Order:=5)> _
    Public Property DATCTRINCLUSAO() As Date
        Get
            ' Unset, this is Date.MinValue, which is still serialized as a dateTime element.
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

    ''' <summary>
    ''' Highest Order here is 7, so a property appended after it should take Order 8.
    ''' </summary>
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

    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

    ''' <summary>
    ''' The string must equal the calling property's name. Otherwise a listener that filters on
    ''' PropertyName misses the change.
    ''' </summary>
    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
    End Sub
End Class

End Namespace
