' Record with thirteen properties that is passed as XML and notifies listeners when any property
' changes. It follows the same pattern as the other record classes: private backing fields, public
' properties ordered 0 to 12 for XmlSerializer, and setters that always call RaisePropertyChanged
' with their own name after storing the value.
Option Strict Off
Option Explicit On

Imports System.ComponentModel

Namespace ConexaoSqlServer

''' <summary>
''' Same class attributes as the other records, including the XML namespace in XmlType, which must
''' match the namespace used by the other side of the exchange.
''' </summary>
<System.SerializableAttribute(), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")> _
Public Class DBREDESIGNACAOLIBERO
    Inherits Object
    Implements INotifyPropertyChanged

    Private gERALOGField As Boolean

    Private iPADDRField As String

    ''' <summary>
    ''' Integer fields start at 0 and are always written, while the two string fields at the end
    ''' start as Nothing and are left out of the XML until set.
    ''' </summary>
    Private pKCODREDESIGNACAOLIBEROField As Integer

    ''' <summary>
    ''' CODANTIGOLIBERO and CODNOVOLIBERO are stored independently, and nothing here rejects them
    ''' being equal or both 0.
    ''' </summary>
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
    ''' Properties run from Order 0 to 12. Any property added needs its own Order, or XmlSerializer
    ''' rejects the type.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(Order:=0)> _
    Public Property GERALOG() As Boolean
        Get
            Return Me.gERALOGField
        End Get
        Set(ByVal value As Boolean)
            ' Each setter raises PropertyChanged even when the new value equals the old one.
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

    <System.Xml.Serialization.XmlElementAttribute(Order:=2)> _
    Public Property PKCODREDESIGNACAOLIBERO() As Integer
        Get
            Return Me.pKCODREDESIGNACAOLIBEROField
        End Get
        Set(ByVal value As Integer)
            Me.pKCODREDESIGNACAOLIBEROField = value
            Me.RaisePropertyChanged("PKCODREDESIGNACAOLIBERO")
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Order:=3)> _
    Public Property CODANTIGOLIBERO() As Integer
        Get
            Return Me.cODANTIGOLIBEROField
        End Get
        Set(ByVal value As Integer)
            Me.cODANTIGOLIBEROField = value
            Me.RaisePropertyChanged("CODANTIGOLIBERO")
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Order:=4)> _
    Public Property CODNOVOLIBERO() As Integer
        Get
            Return Me.cODNOVOLIBEROField
        End Get
        Set(ByVal value As Integer)
            Me.cODNOVOLIBEROField = value
            Me.RaisePropertyChanged("CODNOVOLIBERO")
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Order:=5)> _
    Public Property CODJOGO() As Integer
        Get
            Return Me.cODJOGOField
        End Get
        Set(ByVal value As Integer)
            Me.cODJOGOField = value
            Me.RaisePropertyChanged("CODJOGO")
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Order:=6)> _
    Public Property NUMETAPA() As Integer
        Get
            Return Me.nUMETAPAField
        End Get
        Set(ByVal value As Integer)
            Me.nUMETAPAField = value
            Me.RaisePropertyChanged("NUMETAPA")
        End Set
    End Property

    ''' <summary>
    ''' QTDPLACAREQUIPEA and QTDPLACAREQUIPEB sit at Order 7 and 8 and accept any integer, including
    ''' negative ones, since no setter checks a range.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(Order:=7)> _
    Public Property QTDPLACAREQUIPEA() As Integer
        Get
            Return Me.qTDPLACAREQUIPEAField
        End Get
        Set(ByVal value As Integer)
            Me.qTDPLACAREQUIPEAField = value
            Me.RaisePropertyChanged("QTDPLACAREQUIPEA")
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Order:=8)> _
    Public Property QTDPLACAREQUIPEB() As Integer
        Get
            Return Me.qTDPLACAREQUIPEBField
        End Get
        Set(ByVal value As Integer)
            Me.qTDPLACAREQUIPEBField = value
            Me.RaisePropertyChanged("QTDPLACAREQUIPEB")
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Order:=9)> _
    Public Property CODTIME() As Integer
        Get
            Return Me.cODTIMEField
        End Get
        Set(ByVal value As Integer)
            Me.cODTIMEField = value
            Me.RaisePropertyChanged("CODTIME")
        End Set
    End Property

    ''' <summary>
    ''' Left unset, this holds Date.MinValue and is still serialized.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(Order:=10)> _
    Public Property DATCTRINCLUSAO() As Date
        Get
            Return Me.dATCTRINCLUSAOField
        End Get
        Set(ByVal value As Date)
            Me.dATCTRINCLUSAOField = value
            Me.RaisePropertyChanged("DATCTRINCLUSAO")
        End Set
    End Property

    ''' <summary>
    ''' Note that here NOMCTRPROCESSO comes before NOMCTRACESSO (Order 11 and 12), the reverse of
    ''' their order in the other two record classes.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(Order:=11)> _
    Public Property NOMCTRPROCESSO() As String
        Get
            Return Me.nOMCTRPROCESSOField
        End Get
        Set(ByVal value As String)
            Me.nOMCTRPROCESSOField = value
            Me.RaisePropertyChanged("NOMCTRPROCESSO")
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Order:=12)> _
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
    ''' One event covers all thirteen properties, and handlers use PropertyName to see which one
    ''' changed.
    ''' </summary>
    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        ' RaiseEvent does nothing when no handler is attached, so a fresh or deserialized instance
        ' with no listeners raises nothing observable.
        RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
    End Sub
End Class

End Namespace
