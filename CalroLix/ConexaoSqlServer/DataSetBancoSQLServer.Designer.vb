Option Strict Off
Option Explicit On

Namespace ConexaoSqlServer

<Global.System.Serializable(),  _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
 Global.System.Diagnostics.DebuggerStepThrough(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
Public Class DBDECLARACAOINSS
    Implements Global.System.ComponentModel.INotifyPropertyChanged
    
    Private pKCODDECLARACAOINSSField As Integer
    
    Private cODTAXAARBITRAGEMField As Integer
    
    Private vLRCONTRIBUICAOField As Decimal
    
    Private vLRSALARIOField As Decimal
    
    Private cODCNPJCPFField As String
    
    Private dATCTRINCLUSAOField As Date
    
    Private nOMCTRACESSOField As String
    
    Private nOMCTRPROCESSOField As String
    
    Private iNDCONTRIBUICAOField As Boolean
    
    <Global.System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
    Public Property PKCODDECLARACAOINSS() As Integer
        Get
            Return Me.pKCODDECLARACAOINSSField
        End Get
        Set
            Me.pKCODDECLARACAOINSSField = value
            Me.RaisePropertyChanged("PKCODDECLARACAOINSS")
        End Set
    End Property
    
    <Global.System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
    Public Property CODTAXAARBITRAGEM() As Integer
        Get
            Return Me.cODTAXAARBITRAGEMField
        End Get
        Set
            Me.cODTAXAARBITRAGEMField = value
            Me.RaisePropertyChanged("CODTAXAARBITRAGEM")
        End Set
    End Property
    
    <Global.System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
    Public Property VLRCONTRIBUICAO() As Decimal
        Get
            Return Me.vLRCONTRIBUICAOField
        End Get
        Set
            Me.vLRCONTRIBUICAOField = value
            Me.RaisePropertyChanged("VLRCONTRIBUICAO")
        End Set
    End Property
    
    <Global.System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
    Public Property VLRSALARIO() As Decimal
        Get
            Return Me.vLRSALARIOField
        End Get
        Set
            Me.vLRSALARIOField = value
            Me.RaisePropertyChanged("VLRSALARIO")
        End Set
    End Property
    
    <Global.System.Xml.Serialization.XmlElementAttribute(Order:=4)>  _
    Public Property CODCNPJCPF() As String
        Get
            Return Me.cODCNPJCPFField
        End Get
        Set
            Me.cODCNPJCPFField = value
            Me.RaisePropertyChanged("CODCNPJCPF")
        End Set
    End Property
    
    <Global.System.Xml.Serialization.XmlElementAttribute(Order:=5)>  _
    Public Property DATCTRINCLUSAO() As Date
        Get
            Return Me.dATCTRINCLUSAOField
        End Get
        Set
            Me.dATCTRINCLUSAOField = value
            Me.RaisePropertyChanged("DATCTRINCLUSAO")
        End Set
    End Property
    
    <Global.System.Xml.Serialization.XmlElementAttribute(Order:=6)>  _
    Public Property NOMCTRACESSO() As String
        Get
            Return Me.nOMCTRACESSOField
        End Get
        Set
            Me.nOMCTRACESSOField = value
            Me.RaisePropertyChanged("NOMCTRACESSO")
        End Set
    End Property
    
    <Global.System.Xml.Serialization.XmlElementAttribute(Order:=7)>  _
    Public Property NOMCTRPROCESSO() As String
        Get
            Return Me.nOMCTRPROCESSOField
        End Get
        Set
            Me.nOMCTRPROCESSOField = value
            Me.RaisePropertyChanged("NOMCTRPROCESSO")
        End Set
    End Property
    
    <Global.System.Xml.Serialization.XmlElementAttribute(Order:=8)>  _
    Public Property INDCONTRIBUICAO() As Boolean
        Get
            Return Me.iNDCONTRIBUICAOField
        End Get
        Set
            Me.iNDCONTRIBUICAOField = value
            Me.RaisePropertyChanged("INDCONTRIBUICAO")
        End Set
    End Property
    
    Public Event PropertyChanged As Global.System.ComponentModel.PropertyChangedEventHandler Implements Global.System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    
    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        RaiseEvent PropertyChanged(Me, New Global.System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
End Class

<Global.System.Serializable(),  _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
 Global.System.Diagnostics.DebuggerStepThrough(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
Public Class DBRODAPEBORDERO
    Implements Global.System.ComponentModel.INotifyPropertyChanged
    
    Private pKCODRODAPEBORDEROField As Integer
    
    Private dSCLANCAMENTOField As String
    
    Private vLRLANCAMENTOField As Decimal
    
    Private vLRPARCELAINSSField As Decimal
    
    Private vLROUTROLANCAMENTOField As Decimal
    
    Private dATCTRINCLUSAOField As Date
    
    Private nOMCTRACESSOField As String
    
    Private nOMCTRPROCESSOField As String
    
    Private cODBORDEROFUTEBOLField As Integer
    
    Private iNDMANDANTEField As Boolean
    
    Private iNDCREDITOField As Boolean
    
    Private nUMORDEMField As Integer
    
    Private iNDCHEQUEField As Boolean
    
    <Global.System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
    Public Property PKCODRODAPEBORDERO() As Integer
        Get
            Return Me.pKCODRODAPEBORDEROField
        End Get
        Set
            Me.pKCODRODAPEBORDEROField = value
            Me.RaisePropertyChanged("PKCODRODAPEBORDERO")
        End Set
    End Property
    
    <Global.System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
    Public Property DSCLANCAMENTO() As String
        Get
            Return Me.dSCLANCAMENTOField
        End Get
        Set
            Me.dSCLANCAMENTOField = value
            Me.RaisePropertyChanged("DSCLANCAMENTO")
        End Set
    End Property
    
    <Global.System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
    Public Property VLRLANCAMENTO() As Decimal
        Get
            Return Me.vLRLANCAMENTOField
        End Get
        Set
            Me.vLRLANCAMENTOField = value
            Me.RaisePropertyChanged("VLRLANCAMENTO")
        End Set
    End Property
    
    <Global.System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
    Public Property VLRPARCELAINSS() As Decimal
        Get
            Return Me.vLRPARCELAINSSField
        End Get
        Set
            Me.vLRPARCELAINSSField = value
            Me.RaisePropertyChanged("VLRPARCELAINSS")
        End Set
    End Property
    
    <Global.System.Xml.Serialization.XmlElementAttribute(Order:=4)>  _
    Public Property VLROUTROLANCAMENTO() As Decimal
        Get
            Return Me.vLROUTROLANCAMENTOField
        End Get
        Set
            Me.vLROUTROLANCAMENTOField = value
            Me.RaisePropertyChanged("VLROUTROLANCAMENTO")
        End Set
    End Property
    
    <Global.System.Xml.Serialization.XmlElementAttribute(Order:=5)>  _
    Public Property DATCTRINCLUSAO() As Date
        Get
            Return Me.dATCTRINCLUSAOField
        End Get
        Set
            Me.dATCTRINCLUSAOField = value
            Me.RaisePropertyChanged("DATCTRINCLUSAO")
        End Set
    End Property
    
    <Global.System.Xml.Serialization.XmlElementAttribute(Order:=6)>  _
    Public Property NOMCTRACESSO() As String
        Get
            Return Me.nOMCTRACESSOField
        End Get
        Set
            Me.nOMCTRACESSOField = value
            Me.RaisePropertyChanged("NOMCTRACESSO")
        End Set
    End Property
    
    <Global.System.Xml.Serialization.XmlElementAttribute(Order:=7)>  _
    Public Property NOMCTRPROCESSO() As String
        Get
            Return Me.nOMCTRPROCESSOField
        End Get
        Set
            Me.nOMCTRPROCESSOField = value
            Me.RaisePropertyChanged("NOMCTRPROCESSO")
        End Set
    End Property
    
    <Global.System.Xml.Serialization.XmlElementAttribute(Order:=8)>  _
    Public Property CODBORDEROFUTEBOL() As Integer
        Get
            Return Me.cODBORDEROFUTEBOLField
        End Get
        Set
            Me.cODBORDEROFUTEBOLField = value
            Me.RaisePropertyChanged("CODBORDEROFUTEBOL")
        End Set
    End Property
    
    <Global.System.Xml.Serialization.XmlElementAttribute(Order:=9)>  _
    Public Property INDMANDANTE() As Boolean
        Get
            Return Me.iNDMANDANTEField
        End Get
        Set
            Me.iNDMANDANTEField = value
            Me.RaisePropertyChanged("INDMANDANTE")
        End Set
    End Property
    
    <Global.System.Xml.Serialization.XmlElementAttribute(Order:=10)>  _
    Public Property INDCREDITO() As Boolean
        Get
            Return Me.iNDCREDITOField
        End Get
        Set
            Me.iNDCREDITOField = value
            Me.RaisePropertyChanged("INDCREDITO")
        End Set
    End Property
    
    <Global.System.Xml.Serialization.XmlElementAttribute(Order:=11)>  _
    Public Property NUMORDEM() As Integer
        Get
            Return Me.nUMORDEMField
        End Get
        Set
            Me.nUMORDEMField = value
            Me.RaisePropertyChanged("NUMORDEM")
        End Set
    End Property
    
    <Global.System.Xml.Serialization.XmlElementAttribute(Order:=12)>  _
    Public Property INDCHEQUE() As Boolean
        Get
            Return Me.iNDCHEQUEField
        End Get
        Set
            Me.iNDCHEQUEField = value
            Me.RaisePropertyChanged("INDCHEQUE")
        End Set
    End Property
    
    Public Event PropertyChanged As Global.System.ComponentModel.PropertyChangedEventHandler Implements Global.System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    
    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        RaiseEvent PropertyChanged(Me, New Global.System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
End Class

<Global.System.Serializable(),  _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
 Global.System.Diagnostics.DebuggerStepThrough(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
Public Class DBBORDERODESPESA
    Implements Global.System.ComponentModel.INotifyPropertyChanged
    
    Private gERALOGField As Boolean
    
    Private iPADDRField As String
    
    Private pKCODBORDERODESPESAField As Integer
    
    Private cODTIPODESPESABORDEROField As Integer
    
    Private cODBORDEROFUTEBOLField As Integer
    
    Private vLRDESPESAField As Decimal
    
    Private dATCTRINCLUSAOField As Date
    
    Private nOMCTRACESSOField As String
    
    Private nOMCTRPROCESSOField As String
    
    Private sGLSESSAOField As String
    
    Private vLRPAGOField As Decimal
    
    Private iNDTOTALPAGOField As Boolean
    
    Private nUMNOTAFISCALField As String
    
    Private nUMORDEMField As Integer
    
    <Global.System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
    Public Property GERALOG() As Boolean
        Get
            Return Me.gERALOGField
        End Get
        Set
            Me.gERALOGField = value
            Me.RaisePropertyChanged("GERALOG")
        End Set
    End Property
    
    <Global.System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
    Public Property IPADDR() As String
        Get
            Return Me.iPADDRField
        End Get
        Set
            Me.iPADDRField = value
            Me.RaisePropertyChanged("IPADDR")
        End Set
    End Property
    
    <Global.System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
    Public Property PKCODBORDERODESPESA() As Integer
        Get
            Return Me.pKCODBORDERODESPESAField
        End Get
        Set
            Me.pKCODBORDERODESPESAField = value
            Me.RaisePropertyChanged("PKCODBORDERODESPESA")
        End Set
    End Property
    
    <Global.System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
    Public Property CODTIPODESPESABORDERO() As Integer
        Get
            Return Me.cODTIPODESPESABORDEROField
        End Get
        Set
            Me.cODTIPODESPESABORDEROField = value
            Me.RaisePropertyChanged("CODTIPODESPESABORDERO")
        End Set
    End Property
    
    <Global.System.Xml.Serialization.XmlElementAttribute(Order:=4)>  _
    Public Property CODBORDEROFUTEBOL() As Integer
        Get
            Return Me.cODBORDEROFUTEBOLField
        End Get
        Set
            Me.cODBORDEROFUTEBOLField = value
            Me.RaisePropertyChanged("CODBORDEROFUTEBOL")
        End Set
    End Property
    
    <Global.System.Xml.Serialization.XmlElementAttribute(Order:=5)>  _
    Public Property VLRDESPESA() As Decimal
        Get
            Return Me.vLRDESPESAField
        End Get
        Set
            Me.vLRDESPESAField = value
            Me.RaisePropertyChanged("VLRDESPESA")
        End Set
    End Property
    
    <Global.System.Xml.Serialization.XmlElementAttribute(Order:=6)>  _
    Public Property DATCTRINCLUSAO() As Date
        Get
            Return Me.dATCTRINCLUSAOField
        End Get
        Set
            Me.dATCTRINCLUSAOField = value
            Me.RaisePropertyChanged("DATCTRINCLUSAO")
        End Set
    End Property
    
    <Global.System.Xml.Serialization.XmlElementAttribute(Order:=7)>  _
    Public Property NOMCTRACESSO() As String
        Get
            Return Me.nOMCTRACESSOField
        End Get
        Set
            Me.nOMCTRACESSOField = value
            Me.RaisePropertyChanged("NOMCTRACESSO")
        End Set
    End Property
    
    <Global.System.Xml.Serialization.XmlElementAttribute(Order:=8)>  _
    Public Property NOMCTRPROCESSO() As String
        Get
            Return Me.nOMCTRPROCESSOField
        End Get
        Set
            Me.nOMCTRPROCESSOField = value
            Me.RaisePropertyChanged("NOMCTRPROCESSO")
        End Set
    End Property
    
    <Global.System.Xml.Serialization.XmlElementAttribute(Order:=9)>  _
    Public Property SGLSESSAO() As String
        Get
            Return Me.sGLSESSAOField
        End Get
        Set
            Me.sGLSESSAOField = value
            Me.RaisePropertyChanged("SGLSESSAO")
        End Set
    End Property
    
    <Global.System.Xml.Serialization.XmlElementAttribute(Order:=10)>  _
    Public Property VLRPAGO() As Decimal
        Get
            Return Me.vLRPAGOField
        End Get
        Set
            Me.vLRPAGOField = value
            Me.RaisePropertyChanged("VLRPAGO")
        End Set
    End Property
    
    <Global.System.Xml.Serialization.XmlElementAttribute(Order:=11)>  _
    Public Property INDTOTALPAGO() As Boolean
        Get
            Return Me.iNDTOTALPAGOField
        End Get
        Set
            Me.iNDTOTALPAGOField = value
            Me.RaisePropertyChanged("INDTOTALPAGO")
        End Set
    End Property
    
    <Global.System.Xml.Serialization.XmlElementAttribute(Order:=12)>  _
    Public Property NUMNOTAFISCAL() As String
        Get
            Return Me.nUMNOTAFISCALField
        End Get
        Set
            Me.nUMNOTAFISCALField = value
            Me.RaisePropertyChanged("NUMNOTAFISCAL")
        End Set
    End Property
    
    <Global.System.Xml.Serialization.XmlElementAttribute(Order:=13)>  _
    Public Property NUMORDEM() As Integer
        Get
            Return Me.nUMORDEMField
        End Get
        Set
            Me.nUMORDEMField = value
            Me.RaisePropertyChanged("NUMORDEM")
        End Set
    End Property
    
    Public Event PropertyChanged As Global.System.ComponentModel.PropertyChangedEventHandler Implements Global.System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    
    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        RaiseEvent PropertyChanged(Me, New Global.System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
End Class

<Global.System.Serializable(),  _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
 Global.System.Diagnostics.DebuggerStepThrough(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
Public Class DBTIPODESPESABORDERO
    Implements Global.System.ComponentModel.INotifyPropertyChanged
    
    Private gERALOGField As Boolean
    
    Private iPADDRField As String
    
    Private pKCODTIPODESPESABORDEROField As Integer
    
    Private dSCTIPODESPESAField As String
    
    Private dATCTRINCLUSAOField As Date
    
    Private cODFEDERACAOField As Integer
    
    Private iNDVALORFIXOField As Boolean
    
    Private nOMCTRACESSOField As String
    
    Private nOMCTRPROCESSOField As String
    
    Private sGLSESSAOField As String
    
    Private iNDFEDERACAOField As Boolean
    
    Private iNDMANDANTEField As Boolean
    
    Private iNDVALORTOTALPAGOField As Boolean
    
    Private dSCIMPOSTORETIDOField As String
    
    Private iNDNOTAFISCALField As Boolean
    
    <Global.System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
    Public Property GERALOG() As Boolean
        Get
            Return Me.gERALOGField
        End Get
        Set
            Me.gERALOGField = value
            Me.RaisePropertyChanged("GERALOG")
        End Set
    End Property
    
    <Global.System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
    Public Property IPADDR() As String
        Get
            Return Me.iPADDRField
        End Get
        Set
            Me.iPADDRField = value
            Me.RaisePropertyChanged("IPADDR")
        End Set
    End Property
    
    <Global.System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
    Public Property PKCODTIPODESPESABORDERO() As Integer
        Get
            Return Me.pKCODTIPODESPESABORDEROField
        End Get
        Set
            Me.pKCODTIPODESPESABORDEROField = value
            Me.RaisePropertyChanged("PKCODTIPODESPESABORDERO")
        End Set
    End Property
    
    <Global.System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
    Public Property DSCTIPODESPESA() As String
        Get
            Return Me.dSCTIPODESPESAField
        End Get
        Set
            Me.dSCTIPODESPESAField = value
            Me.RaisePropertyChanged("DSCTIPODESPESA")
        End Set
    End Property
    
    <Global.System.Xml.Serialization.XmlElementAttribute(Order:=4)>  _
    Public Property DATCTRINCLUSAO() As Date
        Get
            Return Me.dATCTRINCLUSAOField
        End Get
        Set
            Me.dATCTRINCLUSAOField = value
            Me.RaisePropertyChanged("DATCTRINCLUSAO")
        End Set
    End Property
    
    <Global.System.Xml.Serialization.XmlElementAttribute(Order:=5)>  _
    Public Property CODFEDERACAO() As Integer
        Get
            Return Me.cODFEDERACAOField
        End Get
        Set
            Me.cODFEDERACAOField = value
            Me.RaisePropertyChanged("CODFEDERACAO")
        End Set
    End Property
    
    <Global.System.Xml.Serialization.XmlElementAttribute(Order:=6)>  _
    Public Property INDVALORFIXO() As Boolean
        Get
            Return Me.iNDVALORFIXOField
        End Get
        Set
            Me.iNDVALORFIXOField = value
            Me.RaisePropertyChanged("INDVALORFIXO")
        End Set
    End Property
    
    <Global.System.Xml.Serialization.XmlElementAttribute(Order:=7)>  _
    Public Property NOMCTRACESSO() As String
        Get
            Return Me.nOMCTRACESSOField
        End Get
        Set
            Me.nOMCTRACESSOField = value
            Me.RaisePropertyChanged("NOMCTRACESSO")
        End Set
    End Property
    
    <Global.System.Xml.Serialization.XmlElementAttribute(Order:=8)>  _
    Public Property NOMCTRPROCESSO() As String
        Get
            Return Me.nOMCTRPROCESSOField
        End Get
        Set
            Me.nOMCTRPROCESSOField = value
            Me.RaisePropertyChanged("NOMCTRPROCESSO")
        End Set
    End Property
    
    <Global.System.Xml.Serialization.XmlElementAttribute(Order:=9)>  _
    Public Property SGLSESSAO() As String
        Get
            Return Me.sGLSESSAOField
        End Get
        Set
            Me.sGLSESSAOField = value
            Me.RaisePropertyChanged("SGLSESSAO")
        End Set
    End Property
    
    <Global.System.Xml.Serialization.XmlElementAttribute(Order:=10)>  _
    Public Property INDFEDERACAO() As Boolean
        Get
            Return Me.iNDFEDERACAOField
        End Get
        Set
            Me.iNDFEDERACAOField = value
            Me.RaisePropertyChanged("INDFEDERACAO")
        End Set
    End Property
    
    <Global.System.Xml.Serialization.XmlElementAttribute(Order:=11)>  _
    Public Property INDMANDANTE() As Boolean
        Get
            Return Me.iNDMANDANTEField
        End Get
        Set
            Me.iNDMANDANTEField = value
            Me.RaisePropertyChanged("INDMANDANTE")
        End Set
    End Property
    
    <Global.System.Xml.Serialization.XmlElementAttribute(Order:=12)>  _
    Public Property INDVALORTOTALPAGO() As Boolean
        Get
            Return Me.iNDVALORTOTALPAGOField
        End Get
        Set
            Me.iNDVALORTOTALPAGOField = value
            Me.RaisePropertyChanged("INDVALORTOTALPAGO")
        End Set
    End Property
    
    <Global.System.Xml.Serialization.XmlElementAttribute(Order:=13)>  _
    Public Property DSCIMPOSTORETIDO() As String
        Get
            Return Me.dSCIMPOSTORETIDOField
        End Get
        Set
            Me.dSCIMPOSTORETIDOField = value
            Me.RaisePropertyChanged("DSCIMPOSTORETIDO")
        End Set
    End Property
    
    <Global.System.Xml.Serialization.XmlElementAttribute(Order:=14)>  _
    Public Property INDNOTAFISCAL() As Boolean
        Get
            Return Me.iNDNOTAFISCALField
        End Get
        Set
            Me.iNDNOTAFISCALField = value
            Me.RaisePropertyChanged("INDNOTAFISCAL")
        End Set
    End Property
    
    Public Event PropertyChanged As Global.System.ComponentModel.PropertyChangedEventHandler Implements Global.System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    
    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        RaiseEvent PropertyChanged(Me, New Global.System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
End Class

End Namespace
