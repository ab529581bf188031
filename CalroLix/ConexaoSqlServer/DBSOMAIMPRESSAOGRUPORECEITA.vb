' Holds one row as six public properties serialized in Order 0 to 5, each stored in a private
' field and announced through RaisePropertyChanged with its own name. CODGRUPOREFERENCIA and
' CODGRUPOSOMA are plain Integers with no check between them, so equal values or zero pass through
' unchanged.
Imports System.Xml.Serialization

Namespace ConexaoSqlServer
<Serializable(), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"), _
 DebuggerStepThrough(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 XmlType([Namespace]:="http://tempuri.org/")> _
Partial Public Class DBSOMAIMPRESSAOGRUPORECEITA
    Inherits Object
    Implements System.ComponentModel.INotifyPropertyChanged

    ''' <summary>
    ''' Backs the key property; it starts at 0 until a setter or the deserializer assigns it.
    ''' </summary>
    Private pKCODSOMAIMPRESSAOGRUPORECEITAField As Integer

    Private cODGRUPOREFERENCIAField As Integer

    Private cODGRUPOSOMAField As Integer

    ''' <summary>
    ''' A Date cannot be Nothing, so an unset DATCTRINCLUSAO serializes as Date.MinValue.
    ''' </summary>
    Private dATCTRINCLUSAOField As Date

    Private nOMCTRACESSOField As String

    Private nOMCTRPROCESSOField As String

    <System.Xml.Serialization.XmlElementAttribute(Order:=0)> _
    Public Property PKCODSOMAIMPRESSAOGRUPORECEITA() As Integer
        Get
            Return Me.pKCODSOMAIMPRESSAOGRUPORECEITAField
        End Get
        Set(ByVal value As Integer)
            ' Assigning 7 stores it before the event reports "PKCODSOMAIMPRESSAOGRUPORECEITA";
            ' that literal must match the property name for bindings to refresh.
            Me.pKCODSOMAIMPRESSAOGRUPORECEITAField = value
            Me.RaisePropertyChanged("PKCODSOMAIMPRESSAOGRUPORECEITA")
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Order:=1)> _
    Public Property CODGRUPOREFERENCIA() As Integer
        Get
            Return Me.cODGRUPOREFERENCIAField
        End Get
        Set(ByVal value As Integer)
            ' No code ties this value to CODGRUPOSOMA; both setters accept any Integer.
            Me.cODGRUPOREFERENCIAField = value
            Me.RaisePropertyChanged("CODGRUPOREFERENCIA")
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Order:=2)> _
    Public Property CODGRUPOSOMA() As Integer
        Get
            Return Me.cODGRUPOSOMAField
        End Get
        Set(ByVal value As Integer)
            Me.cODGRUPOSOMAField = value
            Me.RaisePropertyChanged("CODGRUPOSOMA")
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Order:=3)> _
    Public Property DATCTRINCLUSAO() As Date
        Get
            Return Me.dATCTRINCLUSAOField
        End Get
        Set(ByVal value As Date)
            Me.dATCTRINCLUSAOField = value
            Me.RaisePropertyChanged("DATCTRINCLUSAO")
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Order:=4)> _
    Public Property NOMCTRACESSO() As String
        Get
            Return Me.nOMCTRACESSOField
        End Get
        Set(ByVal value As String)
            Me.nOMCTRACESSOField = value
            Me.RaisePropertyChanged("NOMCTRACESSO")
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Order:=5)> _
    Public Property NOMCTRPROCESSO() As String
        Get
            Return Me.nOMCTRPROCESSOField
        End Get
        Set(ByVal value As String)
            Me.nOMCTRPROCESSOField = value
            Me.RaisePropertyChanged("NOMCTRPROCESSO")
        End Set
    End Property

    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    ''' <summary>
    ''' With no handlers attached, RaiseEvent does nothing, so filling a new object by
    ''' deserialization raises no error.
    ''' </summary>
    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
End Class
End Namespace
