' Holds one professional-federation record in memory, together with a Status that tells Submit in
' csProfissionalFederacao what to do with it. Every property setter stores its value and, if the
' record was NoChange, marks it Edit, while Add and Delete are kept. LimpaVar resets all values to
' the sentinels the persistence code treats as NULL and marks the record Add. DeleteRecord marks
' it Delete. A new instance holds Nothing in its string fields and the enum's default Status until
' LimpaVar runs.
Imports System.Data.SQLite
Public Class csProfissionalFederacaoFields
	''' <summary>
	''' Pending database action for this record; Submit reads it and sets it back to NoChange after
	''' each statement.
	''' </summary>
	Private iStatus As MConfig.enumDBStatus

#Region "Atributos do Objeto"

	''' <summary>
	''' Database key; 0 after LimpaVar until Submit writes back the key produced by an insert.
	''' </summary>
	Private M_CODPROFISSIONALFEDERACAO As Int32    'Identificador_unico_do_profissional_na_Federacao.
	Private M_CODFEDERACAO As Int32    'Identificador_da_Federacao_que_possui_o_profissional_na_Federacao.
	Private M_NOMPROFISSIONALFEDERACAO As String    'Nome_do_profissional_na_Federacao.
	''' <summary>
	''' Date.MinValue marks an unset date here and in DATNASCIMENTO, and is written as NULL.
	''' </summary>
	Private M_DATCTRINCLUSAO As Date    'Data_e_hora_da_inclusao_do_registro.
	Private M_NOMCTRACESSO As String    'Caminho_logico_da_programacao_no_momento_da_inclusao_do_registro.
	Private M_NOMCTRPROCESSO As String    'Nome_da_programacao_no_momento_da_inclusao_do_registro.
	Private M_DATNASCIMENTO As Date    'Data_de_nascimento_do_profissional_na_Federacao.
	Private M_INDMASCULINOFEMININO As Boolean    'Indicador_de_genero_do_profissional_na_Federacao.
	Private M_CODFUNCAOTECNICA As Int32    'Identificador_da_funcao_exercida_pelo_profissional_na_tecnica.
	Private M_DSCFORMACAOPROFISSIONAL As String    'Descritivo_da_formacao_do_profissional_na_Federacao.
	Private M_NUMCPF As String    'Numero_de_CPF_do_profissional_na_Federacao.
	Private M_DSCENDERECO As String    'Descritivo_do_endereco_do_profissional_na_Federacao.
	Private M_NUMTELEFONE As String    'Numero_de_telefone_do_profissional_na_Federacao.
	Private M_DSCEMAIL As String    'Descritivo_do_endereco_eletronico_de_correio_ele_tronico_do_profissional_na_Federacao.
	Private M_NUMCELULAR As String    'Numero_de_celular_do_profissional_na_Federacao.
	Private M_IMGFOTO As String    'Foto_em_caminho_eletronico_do_rosto_ou_perfil_profissional_na_Federacao.
	Private M_INDATIVO As Boolean    'Indicador_de_existencia_de_relacionamento_ativo_do_profissional_com_a_Federacao.
	Private M_NOMAPELIDOPROFISSIONALFEDERACAO As String    'Apelido_ou_nome_mais_comum_utilizado_para_referencia_ao_profissional.

#End Region

#Region "Inicio dos Metodos do Objeto"

	''' <summary>
	''' Leaves all fields at their .NET defaults, so strings stay Nothing rather than String.Empty
	''' until LimpaVar or a setter runs.
	''' </summary>
	Public Sub New()
	End Sub

	''' <summary>
	''' Writing Status has no side effect, so the persistence class can set it directly to any
	''' action.
	''' </summary>
	Public Property Status() As MConfig.enumDBStatus
	 Get
	  Status = iStatus
	 End Get
	 Set(ByVal Value As MConfig.enumDBStatus)
	  iStatus = Value
	 End Set
	End Property

	''' <summary>
	''' Same setter pattern as every property below: store, then promote NoChange to Edit. Assigning
	''' a value equal to the current one still marks the record Edit.
	''' </summary>
	Public Property PKCODPROFISSIONALFEDERACAO() As Int32
	 Get
	  PKCODPROFISSIONALFEDERACAO = M_CODPROFISSIONALFEDERACAO
	 End Get
	 Set(ByVal Value As Int32)
		M_CODPROFISSIONALFEDERACAO = Value
		' Only NoChange is promoted, so a record waiting for Add or Delete keeps that action
		' whatever fields change afterwards.
		If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
	 End Set
	End Property

	Public Property CODFEDERACAO() As Int32
	 Get
	  CODFEDERACAO = M_CODFEDERACAO
	 End Get
	 Set(ByVal Value As Int32)
		M_CODFEDERACAO = Value
		If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
	 End Set
	End Property

	Public Property NOMPROFISSIONALFEDERACAO() As String
	 Get
	  NOMPROFISSIONALFEDERACAO = M_NOMPROFISSIONALFEDERACAO
	 End Get
	 Set(ByVal Value As String)
		M_NOMPROFISSIONALFEDERACAO = Value
		If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
	 End Set
	End Property

	Public Property DATCTRINCLUSAO() As Date
	 Get
	  DATCTRINCLUSAO = M_DATCTRINCLUSAO
	 End Get
	 Set(ByVal Value As Date)
		M_DATCTRINCLUSAO = Value
		If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
	 End Set
	End Property

	Public Property NOMCTRACESSO() As String
	 Get
	  NOMCTRACESSO = M_NOMCTRACESSO
	 End Get
	 Set(ByVal Value As String)
		M_NOMCTRACESSO = Value
		If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
	 End Set
	End Property

	Public Property NOMCTRPROCESSO() As String
	 Get
	  NOMCTRPROCESSO = M_NOMCTRPROCESSO
	 End Get
	 Set(ByVal Value As String)
		M_NOMCTRPROCESSO = Value
		If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
	 End Set
	End Property

	Public Property DATNASCIMENTO() As Date
	 Get
	  DATNASCIMENTO = M_DATNASCIMENTO
	 End Get
	 Set(ByVal Value As Date)
		M_DATNASCIMENTO = Value
		If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
	 End Set
	End Property

	''' <summary>
	''' Boolean fields have no NULL sentinel; False is a real value that is stored as such.
	''' </summary>
	Public Property INDMASCULINOFEMININO() As Boolean
	 Get
	  INDMASCULINOFEMININO = M_INDMASCULINOFEMININO
	 End Get
	 Set(ByVal Value As Boolean)
		M_INDMASCULINOFEMININO = Value
		If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
	 End Set
	End Property

	Public Property CODFUNCAOTECNICA() As Int32
	 Get
	  CODFUNCAOTECNICA = M_CODFUNCAOTECNICA
	 End Get
	 Set(ByVal Value As Int32)
		M_CODFUNCAOTECNICA = Value
		If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
	 End Set
	End Property

	Public Property DSCFORMACAOPROFISSIONAL() As String
	 Get
	  DSCFORMACAOPROFISSIONAL = M_DSCFORMACAOPROFISSIONAL
	 End Get
	 Set(ByVal Value As String)
		M_DSCFORMACAOPROFISSIONAL = Value
		If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
	 End Set
	End Property

	Public Property NUMCPF() As String
	 Get
	  NUMCPF = M_NUMCPF
	 End Get
	 Set(ByVal Value As String)
		M_NUMCPF = Value
		If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
	 End Set
	End Property

	Public Property DSCENDERECO() As String
	 Get
	  DSCENDERECO = M_DSCENDERECO
	 End Get
	 Set(ByVal Value As String)
		M_DSCENDERECO = Value
		If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
	 End Set
	End Property

	Public Property NUMTELEFONE() As String
	 Get
	  NUMTELEFONE = M_NUMTELEFONE
	 End Get
	 Set(ByVal Value As String)
		M_NUMTELEFONE = Value
		If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
	 End Set
	End Property

	Public Property DSCEMAIL() As String
	 Get
	  DSCEMAIL = M_DSCEMAIL
	 End Get
	 Set(ByVal Value As String)
		M_DSCEMAIL = Value
		If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
	 End Set
	End Property

	Public Property NUMCELULAR() As String
	 Get
	  NUMCELULAR = M_NUMCELULAR
	 End Get
	 Set(ByVal Value As String)
		M_NUMCELULAR = Value
		If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
	 End Set
	End Property

	Public Property IMGFOTO() As String
	 Get
	  IMGFOTO = M_IMGFOTO
	 End Get
	 Set(ByVal Value As String)
		M_IMGFOTO = Value
		If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
	 End Set
	End Property

	Public Property INDATIVO() As Boolean
	 Get
	  INDATIVO = M_INDATIVO
	 End Get
	 Set(ByVal Value As Boolean)
		M_INDATIVO = Value
		If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
	 End Set
	End Property

	''' <summary>
	''' Last of the tracked fields; like the others, its setter promotes NoChange to Edit and leaves
	''' Add or Delete alone.
	''' </summary>
	Public Property NOMAPELIDOPROFISSIONALFEDERACAO() As String
	 Get
	  NOMAPELIDOPROFISSIONALFEDERACAO = M_NOMAPELIDOPROFISSIONALFEDERACAO
	 End Get
	 Set(ByVal Value As String)
		M_NOMAPELIDOPROFISSIONALFEDERACAO = Value
		If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
	 End Set
	End Property

#End Region

#Region "Metodos Utilitarios do Objeto"

	''' <summary>
	''' Resets every field to its sentinel (0, String.Empty, Date.MinValue, False for flags) and
	''' marks the record Add. The backing fields are written directly, so no setter logic runs.
	''' AtualizaCampos calls this before filling each row.
	''' </summary>
	Public Sub LimpaVar()
		M_CODPROFISSIONALFEDERACAO = 0
		M_CODFEDERACAO = 0
		M_NOMPROFISSIONALFEDERACAO = String.Empty
		M_DATCTRINCLUSAO = Date.MinValue
		M_NOMCTRACESSO = String.Empty
		M_NOMCTRPROCESSO = String.Empty
		M_DATNASCIMENTO = Date.MinValue
		M_INDMASCULINOFEMININO = False
		M_CODFUNCAOTECNICA = 0
		M_DSCFORMACAOPROFISSIONAL = String.Empty
		M_NUMCPF = String.Empty
		M_DSCENDERECO = String.Empty
		M_NUMTELEFONE = String.Empty
		M_DSCEMAIL = String.Empty
		M_NUMCELULAR = String.Empty
		M_IMGFOTO = String.Empty
		M_INDATIVO = False
		M_NOMAPELIDOPROFISSIONALFEDERACAO = String.Empty
		' Status is assigned last and bypasses the setters, so the result is Add even if the
		' record was Edit or Delete before.
		iStatus = MConfig.enumDBStatus.Add
	End Sub

	''' <summary>
	''' Only flags the record; the row is removed when Submit runs, matched by the current key.
	''' </summary>
	Public Sub DeleteRecord()
		iStatus = MConfig.enumDBStatus.Delete
	End Sub

#End Region

End Class
