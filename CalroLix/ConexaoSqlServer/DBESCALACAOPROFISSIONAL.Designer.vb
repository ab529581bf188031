Namespace ConexaoSqlServer
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class DBESCALACAOPROFISSIONAL
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        Private gERALOGField As Boolean
        
        Private iPADDRField As String
        
        Private pKCODESCALACAOPROFISSIONALField As Integer
        
        Private cODJOGOField As Integer
        
        Private cODPROFISSIONALFILIADOField As Integer
        
        Private cODFUNCAOTECNICAField As Integer
        
        Private dATCTRINCLUSAOField As Date
        
        Private nOMCTRACESSOField As String
        
        Private nOMCTRPROCESSOField As String
        
        Private cODTIMEField As Integer
        
        Private qTDFALTAField As Integer
        
        Private iNDDESQUALIFICADOField As Boolean
        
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
        Public Property PKCODESCALACAOPROFISSIONAL() As Integer
            Get
                Return Me.pKCODESCALACAOPROFISSIONALField
            End Get
            Set
                Me.pKCODESCALACAOPROFISSIONALField = value
                Me.RaisePropertyChanged("PKCODESCALACAOPROFISSIONAL")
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
        Public Property CODPROFISSIONALFILIADO() As Integer
            Get
                Return Me.cODPROFISSIONALFILIADOField
            End Get
            Set
                Me.cODPROFISSIONALFILIADOField = value
                Me.RaisePropertyChanged("CODPROFISSIONALFILIADO")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=5)>  _
        Public Property CODFUNCAOTECNICA() As Integer
            Get
                Return Me.cODFUNCAOTECNICAField
            End Get
            Set
                Me.cODFUNCAOTECNICAField = value
                Me.RaisePropertyChanged("CODFUNCAOTECNICA")
            End Set
        End Property
        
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
        Public Property QTDFALTA() As Integer
            Get
                Return Me.qTDFALTAField
            End Get
            Set
                Me.qTDFALTAField = value
                Me.RaisePropertyChanged("QTDFALTA")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=11)>  _
        Public Property INDDESQUALIFICADO() As Boolean
            Get
                Return Me.iNDDESQUALIFICADOField
            End Get
            Set
                Me.iNDDESQUALIFICADOField = value
                Me.RaisePropertyChanged("INDDESQUALIFICADO")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class DBESCALACAOJOGO
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        Private gERALOGField As Boolean
        
        Private iPADDRField As String
        
        Private pKCODESCALACAOJOGOField As Integer
        
        Private cODJOGOField As Integer
        
        Private cODATLETAField As Integer
        
        Private nUMCAMISAField As Integer
        
        Private dATCTRINCLUSAOField As Date
        
        Private nOMCTRACESSOField As String
        
        Private nOMCTRPROCESSOField As String
        
        Private cODTIMEField As Integer
        
        Private qTDPONTUACAOField As Integer
        
        Private qTDFALTAField As Integer
        
        Private iNDTITULARField As Boolean
        
        Private iNDCAPITAOField As Boolean
        
        Private qTDTEMPOJOGADOField As Integer
        
        Private iNDDESQUALIFICADOField As Boolean
        
        Private iNDTITULARENTRADAField As Boolean
        
        Private iNDRELATORIOField As Boolean
        
        Private iNDLIBEROField As Boolean
        
        Private iNDDESQUALIFICADOSETField As Boolean
        
        Private iNDSEMCONDICAOField As Boolean
        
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
        Public Property PKCODESCALACAOJOGO() As Integer
            Get
                Return Me.pKCODESCALACAOJOGOField
            End Get
            Set
                Me.pKCODESCALACAOJOGOField = value
                Me.RaisePropertyChanged("PKCODESCALACAOJOGO")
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
        Public Property CODATLETA() As Integer
            Get
                Return Me.cODATLETAField
            End Get
            Set
                Me.cODATLETAField = value
                Me.RaisePropertyChanged("CODATLETA")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=5)>  _
        Public Property NUMCAMISA() As Integer
            Get
                Return Me.nUMCAMISAField
            End Get
            Set
                Me.nUMCAMISAField = value
                Me.RaisePropertyChanged("NUMCAMISA")
            End Set
        End Property
        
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
        Public Property QTDPONTUACAO() As Integer
            Get
                Return Me.qTDPONTUACAOField
            End Get
            Set
                Me.qTDPONTUACAOField = value
                Me.RaisePropertyChanged("QTDPONTUACAO")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=11)>  _
        Public Property QTDFALTA() As Integer
            Get
                Return Me.qTDFALTAField
            End Get
            Set
                Me.qTDFALTAField = value
                Me.RaisePropertyChanged("QTDFALTA")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=12)>  _
        Public Property INDTITULAR() As Boolean
            Get
                Return Me.iNDTITULARField
            End Get
            Set
                Me.iNDTITULARField = value
                Me.RaisePropertyChanged("INDTITULAR")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=13)>  _
        Public Property INDCAPITAO() As Boolean
            Get
                Return Me.iNDCAPITAOField
            End Get
            Set
                Me.iNDCAPITAOField = value
                Me.RaisePropertyChanged("INDCAPITAO")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=14)>  _
        Public Property QTDTEMPOJOGADO() As Integer
            Get
                Return Me.qTDTEMPOJOGADOField
            End Get
            Set
                Me.qTDTEMPOJOGADOField = value
                Me.RaisePropertyChanged("QTDTEMPOJOGADO")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=15)>  _
        Public Property INDDESQUALIFICADO() As Boolean
            Get
                Return Me.iNDDESQUALIFICADOField
            End Get
            Set
                Me.iNDDESQUALIFICADOField = value
                Me.RaisePropertyChanged("INDDESQUALIFICADO")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=16)>  _
        Public Property INDTITULARENTRADA() As Boolean
            Get
                Return Me.iNDTITULARENTRADAField
            End Get
            Set
                Me.iNDTITULARENTRADAField = value
                Me.RaisePropertyChanged("INDTITULARENTRADA")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=17)>  _
        Public Property INDRELATORIO() As Boolean
            Get
                Return Me.iNDRELATORIOField
            End Get
            Set
                Me.iNDRELATORIOField = value
                Me.RaisePropertyChanged("INDRELATORIO")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=18)>  _
        Public Property INDLIBERO() As Boolean
            Get
                Return Me.iNDLIBEROField
            End Get
            Set
                Me.iNDLIBEROField = value
                Me.RaisePropertyChanged("INDLIBERO")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=19)>  _
        Public Property INDDESQUALIFICADOSET() As Boolean
            Get
                Return Me.iNDDESQUALIFICADOSETField
            End Get
            Set
                Me.iNDDESQUALIFICADOSETField = value
                Me.RaisePropertyChanged("INDDESQUALIFICADOSET")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=20)>  _
        Public Property INDSEMCONDICAO() As Boolean
            Get
                Return Me.iNDSEMCONDICAOField
            End Get
            Set
                Me.iNDSEMCONDICAOField = value
                Me.RaisePropertyChanged("INDSEMCONDICAO")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class DBACAOJOGO
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        Private gERALOGField As Boolean
        
        Private iPADDRField As String
        
        Private pKCODACAOJOGOField As Integer
        
        Private cODFUNDAMENTOField As Integer
        
        Private cODJOGOField As Integer
        
        Private nUMETAPAField As Integer
        
        Private dATCTRINCLUSAOField As Date
        
        Private nOMCTRACESSOField As String
        
        Private nOMCTRPROCESSOField As String
        
        Private nUMSEQUENCIAField As Integer
        
        Private cODPROFISSIONALFILIADOField As Integer
        
        Private qTDTEMPOJOGOField As Integer
        
        Private cODATLETAField As Integer
        
        Private dATTEMPOCORRIDOField As Date
        
        Private qTDTEMPOSINCRONIAField As Integer
        
        Private cODVIDEOJOGOField As Integer
        
        Private cODATLETASAQUEField As Integer
        
        Private qTDPLACAREQUIPEAField As Integer
        
        Private qTDPLACAREQUIPEBField As Integer
        
        Private cODTIMEField As Integer
        
        Private dSCMOTIVOField As String
        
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
        Public Property PKCODACAOJOGO() As Integer
            Get
                Return Me.pKCODACAOJOGOField
            End Get
            Set
                Me.pKCODACAOJOGOField = value
                Me.RaisePropertyChanged("PKCODACAOJOGO")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
        Public Property CODFUNDAMENTO() As Integer
            Get
                Return Me.cODFUNDAMENTOField
            End Get
            Set
                Me.cODFUNDAMENTOField = value
                Me.RaisePropertyChanged("CODFUNDAMENTO")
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
        Public Property NUMETAPA() As Integer
            Get
                Return Me.nUMETAPAField
            End Get
            Set
                Me.nUMETAPAField = value
                Me.RaisePropertyChanged("NUMETAPA")
            End Set
        End Property
        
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
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=9)>  _
        Public Property NUMSEQUENCIA() As Integer
            Get
                Return Me.nUMSEQUENCIAField
            End Get
            Set
                Me.nUMSEQUENCIAField = value
                Me.RaisePropertyChanged("NUMSEQUENCIA")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=10)>  _
        Public Property CODPROFISSIONALFILIADO() As Integer
            Get
                Return Me.cODPROFISSIONALFILIADOField
            End Get
            Set
                Me.cODPROFISSIONALFILIADOField = value
                Me.RaisePropertyChanged("CODPROFISSIONALFILIADO")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=11)>  _
        Public Property QTDTEMPOJOGO() As Integer
            Get
                Return Me.qTDTEMPOJOGOField
            End Get
            Set
                Me.qTDTEMPOJOGOField = value
                Me.RaisePropertyChanged("QTDTEMPOJOGO")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=12)>  _
        Public Property CODATLETA() As Integer
            Get
                Return Me.cODATLETAField
            End Get
            Set
                Me.cODATLETAField = value
                Me.RaisePropertyChanged("CODATLETA")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=13)>  _
        Public Property DATTEMPOCORRIDO() As Date
            Get
                Return Me.dATTEMPOCORRIDOField
            End Get
            Set
                Me.dATTEMPOCORRIDOField = value
                Me.RaisePropertyChanged("DATTEMPOCORRIDO")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=14)>  _
        Public Property QTDTEMPOSINCRONIA() As Integer
            Get
                Return Me.qTDTEMPOSINCRONIAField
            End Get
            Set
                Me.qTDTEMPOSINCRONIAField = value
                Me.RaisePropertyChanged("QTDTEMPOSINCRONIA")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=15)>  _
        Public Property CODVIDEOJOGO() As Integer
            Get
                Return Me.cODVIDEOJOGOField
            End Get
            Set
                Me.cODVIDEOJOGOField = value
                Me.RaisePropertyChanged("CODVIDEOJOGO")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=16)>  _
        Public Property CODATLETASAQUE() As Integer
            Get
                Return Me.cODATLETASAQUEField
            End Get
            Set
                Me.cODATLETASAQUEField = value
                Me.RaisePropertyChanged("CODATLETASAQUE")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=17)>  _
        Public Property QTDPLACAREQUIPEA() As Integer
            Get
                Return Me.qTDPLACAREQUIPEAField
            End Get
            Set
                Me.qTDPLACAREQUIPEAField = value
                Me.RaisePropertyChanged("QTDPLACAREQUIPEA")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=18)>  _
        Public Property QTDPLACAREQUIPEB() As Integer
            Get
                Return Me.qTDPLACAREQUIPEBField
            End Get
            Set
                Me.qTDPLACAREQUIPEBField = value
                Me.RaisePropertyChanged("QTDPLACAREQUIPEB")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=19)>  _
        Public Property CODTIME() As Integer
            Get
                Return Me.cODTIMEField
            End Get
            Set
                Me.cODTIMEField = value
                Me.RaisePropertyChanged("CODTIME")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=20)>  _
        Public Property DSCMOTIVO() As String
            Get
                Return Me.dSCMOTIVOField
            End Get
            Set
                Me.dSCMOTIVOField = value
                Me.RaisePropertyChanged("DSCMOTIVO")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
End Namespace
