''' <summary>
''' Holds one FEDERACAO row as typed fields, plus a status that tells the submit routine whether to
''' insert, update, delete or skip it. Each property setter moves the status from NoChange to Edit
''' and leaves Add and Delete as they are. LimpaVar resets every field to the same defaults the
''' loader uses for null columns and marks the record Add, while DeleteRecord marks it Delete. The
''' loader calls LimpaVar, fills the properties and then sets NoChange, and Submit sets NoChange
''' again after writing, so the status reflects only changes made since the last load or save.
''' </summary>
Public Class csFederacaoFields

        '' Status
    Private iStatus As MConfig.enumDBStatus


    
    '' Campos
	Private M_CODFEDERACAO As Int32
	Private M_NOMRAZAOSOCIAL As String
	Private M_NOMFANTASIA As String
	''' <summary>
	''' DateTime.MinValue stands for a null DAT_CTR_INCLUSAO both after loading and after LimpaVar,
	''' and Submit sends that date back as is rather than as a null.
	''' </summary>
	Private M_DATCTRINCLUSAO As DateTime
	Private M_NOMCTRACESSO As String
	Private M_NOMPRESIDENTE As String
	Private M_NUMULTIMOBID As Int32
	Private M_NOMCTRPROCESSO As String
	Private M_NOMIMAGEM As String
	Private M_DSCEMAILTECNICO As String
	Private M_CODCONFEDERACAO As Int32
	Private M_CODCPFCNPJ As String
	Private M_QTDDIASDOWNLOADJOGO As Int32
	Private M_CODLIGAESPORTIVA As Int32
	Private M_CODFEDERACAOREFERENCIA As Int32
	''' <summary>
	''' False both when IND_LIGA is null on load and after LimpaVar, so a null flag and a false flag
	''' cannot be told apart here.
	''' </summary>
	Private M_INDLIGA As Boolean
	Private M_QTDDIASDOWNLOADBORDERO As Int32


    ''' <summary>
    ''' The string fields stay Nothing and the status keeps the enum's default until LimpaVar or a
    ''' setter runs.
    ''' </summary>
    Public Sub New()
        

    End Sub

    
	''' <summary>
	''' Assigned directly, with no transition rule, which is how the loader and Submit force
	''' NoChange after reading or writing a row.
	''' </summary>
	Public Property Status() As MConfig.enumDBStatus
        Get
            Return iStatus
        End Get
        Set(value As MConfig.enumDBStatus)
            iStatus = value
        End Set
    End Property

    Public Property PKCODFEDERACAO() As Int32 '' COD_FEDERACAO
        Get
            Return M_CODFEDERACAO
        End Get
        Set(value As Int32)
            M_CODFEDERACAO = value
            ' Only NoChange becomes Edit. Submit stores the new rowid through this setter while
            ' the record is still Add, so the assignment does not turn the insert into an update,
            ' and a record marked Delete stays Delete.
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    Public Property NOMRAZAOSOCIAL() As String '' NOM_RAZAO_SOCIAL
        Get
            Return M_NOMRAZAOSOCIAL
        End Get
        Set(value As String)
            M_NOMRAZAOSOCIAL = value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    Public Property NOMFANTASIA() As String '' NOM_FANTASIA
        Get
            Return M_NOMFANTASIA
        End Get
        Set(value As String)
            M_NOMFANTASIA = value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    Public Property DATCTRINCLUSAO() As DateTime '' DAT_CTR_INCLUSAO
        Get
            Return M_DATCTRINCLUSAO
        End Get
        Set(value As DateTime)
            M_DATCTRINCLUSAO = value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    Public Property NOMCTRACESSO() As String '' NOM_CTR_ACESSO
        Get
            Return M_NOMCTRACESSO
        End Get
        Set(value As String)
            M_NOMCTRACESSO = value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    Public Property NOMPRESIDENTE() As String '' NOM_PRESIDENTE
        Get
            Return M_NOMPRESIDENTE
        End Get
        Set(value As String)
            M_NOMPRESIDENTE = value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    Public Property NUMULTIMOBID() As Int32 '' NUM_ULTIMO_BID
        Get
            Return M_NUMULTIMOBID
        End Get
        Set(value As Int32)
            M_NUMULTIMOBID = value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    Public Property NOMCTRPROCESSO() As String '' NOM_CTR_PROCESSO
        Get
            Return M_NOMCTRPROCESSO
        End Get
        Set(value As String)
            M_NOMCTRPROCESSO = value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    Public Property NOMIMAGEM() As String '' NOM_IMAGEM
        Get
            Return M_NOMIMAGEM
        End Get
        Set(value As String)
            M_NOMIMAGEM = value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    Public Property DSCEMAILTECNICO() As String '' DSC_EMAIL_TECNICO
        Get
            Return M_DSCEMAILTECNICO
        End Get
        Set(value As String)
            M_DSCEMAILTECNICO = value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    Public Property CODCONFEDERACAO() As Int32 '' COD_CONFEDERACAO
        Get
            Return M_CODCONFEDERACAO
        End Get
        Set(value As Int32)
            M_CODCONFEDERACAO = value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    Public Property CODCPFCNPJ() As String '' COD_CPF_CNPJ
        Get
            Return M_CODCPFCNPJ
        End Get
        Set(value As String)
            M_CODCPFCNPJ = value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    Public Property QTDDIASDOWNLOADJOGO() As Int32 '' QTD_DIAS_DOWNLOAD_JOGO
        Get
            Return M_QTDDIASDOWNLOADJOGO
        End Get
        Set(value As Int32)
            M_QTDDIASDOWNLOADJOGO = value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    Public Property CODLIGAESPORTIVA() As Int32 '' COD_LIGA_ESPORTIVA
        Get
            Return M_CODLIGAESPORTIVA
        End Get
        Set(value As Int32)
            M_CODLIGAESPORTIVA = value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    Public Property CODFEDERACAOREFERENCIA() As Int32 '' COD_FEDERACAO_REFERENCIA
        Get
            Return M_CODFEDERACAOREFERENCIA
        End Get
        Set(value As Int32)
            M_CODFEDERACAOREFERENCIA = value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    Public Property INDLIGA() As Boolean '' IND_LIGA
        Get
            Return M_INDLIGA
        End Get
        Set(value As Boolean)
            M_INDLIGA = value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property

    Public Property QTDDIASDOWNLOADBORDERO() As Int32 '' QTD_DIAS_DOWNLOAD_BORDERO
        Get
            Return M_QTDDIASDOWNLOADBORDERO
        End Get
        Set(value As Int32)
            M_QTDDIASDOWNLOADBORDERO = value
            If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
        End Set
    End Property


    ''' <summary>
    ''' Writes the backing fields instead of the properties, so the reset itself never triggers the
    ''' NoChange-to-Edit rule, and the loader can call it on an object before refilling it.
    ''' </summary>
    Public Sub LimpaVar()
        M_CODFEDERACAO = 0
		M_NOMRAZAOSOCIAL = String.Empty
		M_NOMFANTASIA = String.Empty
		M_DATCTRINCLUSAO = DateTime.MinValue
		M_NOMCTRACESSO = String.Empty
		M_NOMPRESIDENTE = String.Empty
		M_NUMULTIMOBID = 0
		M_NOMCTRPROCESSO = String.Empty
		M_NOMIMAGEM = String.Empty
		M_DSCEMAILTECNICO = String.Empty
		M_CODCONFEDERACAO = 0
		M_CODCPFCNPJ = String.Empty
		M_QTDDIASDOWNLOADJOGO = 0
		M_CODLIGAESPORTIVA = 0
		M_CODFEDERACAOREFERENCIA = 0
		M_INDLIGA = False
		M_QTDDIASDOWNLOADBORDERO = 0

        ' Example: after LimpaVar, setting NOMFANTASIA keeps Add, and Submit inserts the row,
        ' stores the rowid in PKCODFEDERACAO and sets NoChange. Setting NOMFANTASIA again then
        ' gives Edit, so the next Submit issues an UPDATE keyed by that rowid.
        iStatus = MConfig.enumDBStatus.Add
    End Sub

    ''' <summary>
    ''' Overrides any status, Add included; Submit then runs a DELETE keyed on PKCODFEDERACAO, which
    ''' is 0 for a record that was reset with LimpaVar and never inserted.
    ''' </summary>
    Public Sub DeleteRecord()
        iStatus = MConfig.enumDBStatus.Delete
    End Sub

End Class
