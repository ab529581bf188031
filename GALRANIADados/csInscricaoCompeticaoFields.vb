''' <summary>
''' Holds the columns of one INSCRICAO_COMPETICAO row and a status flag that
''' csInscricaoCompeticao.Submit uses to pick INSERT, UPDATE or DELETE. Setters change the status
''' only from NoChange to Edit. LimpaVar restores every column to its zero value and marks the
''' record Add, and DeleteRecord marks it Delete. These zero values matter: on save, 0, an empty
''' string and Date.MinValue are all written as NULL, so a cleared column is stored as NULL.
''' </summary>
Public Class csInscricaoCompeticaoFields

#Region "Variables"
	Private iStatus As MConfig.enumDBStatus
	Private M_CODINSCRICAOCOMPETICAO As Integer
	Private M_CODCOMPETICAO As Integer
	Private M_DATCTRINCLUSAO As Date
	Private M_CODTIME As Integer
	Private M_NOMCTRACESSO As String
	Private M_NOMCTRPROCESSO As String
	''' <summary>
	''' A ranking or score of 0 cannot be stored as such. Submit sends it as NULL, and loading turns
	''' NULL back into 0.
	''' </summary>
	Private M_NUMRANKING As Integer
	Private M_QTDPONTUACAO As Integer
#End Region

#Region "Properties"

	Public Property Status() As MConfig.enumDBStatus
		Get
			Return iStatus
		End Get
		Set(ByVal Neew As MConfig.enumDBStatus)
			iStatus = Neew
		End Set
	End Property

	Public Property PKCODINSCRICAOCOMPETICAO() As Integer
		Get
			Return M_CODINSCRICAOCOMPETICAO
		End Get
		Set(ByVal Neew As Integer)
			M_CODINSCRICAOCOMPETICAO = Neew
			' Assigning a column never replaces Add or Delete, so a new or deleted record keeps
			' its pending action.
			If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
		End Set
	End Property

	Public Property CODCOMPETICAO() As Integer
		Get
			Return M_CODCOMPETICAO
		End Get
		Set(ByVal Neew As Integer)
			M_CODCOMPETICAO = Neew
			If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
		End Set
	End Property

	Public Property DATCTRINCLUSAO() As Date
		Get
			Return M_DATCTRINCLUSAO
		End Get
		Set(ByVal Neew As Date)
			M_DATCTRINCLUSAO = Neew
			If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
		End Set
	End Property

	Public Property CODTIME() As Integer
		Get
			Return M_CODTIME
		End Get
		Set(ByVal Neew As Integer)
			M_CODTIME = Neew
			If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
		End Set
	End Property

	Public Property NOMCTRACESSO() As String
		Get
			Return M_NOMCTRACESSO
		End Get
		Set(ByVal Neew As String)
			M_NOMCTRACESSO = Neew
			If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
		End Set
	End Property

	Public Property NOMCTRPROCESSO() As String
		Get
			Return M_NOMCTRPROCESSO
		End Get
		Set(ByVal Neew As String)
			M_NOMCTRPROCESSO = Neew
			If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
		End Set
	End Property

	Public Property NUMRANKING() As Integer
		Get
			Return M_NUMRANKING
		End Get
		Set(ByVal Neew As Integer)
			M_NUMRANKING = Neew
			If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
		End Set
	End Property

	Public Property QTDPONTUACAO() As Integer
		Get
			Return M_QTDPONTUACAO
		End Get
		Set(ByVal Neew As Integer)
			M_QTDPONTUACAO = Neew
			If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
		End Set
	End Property

#End Region

#Region "Methods"
	Public Sub LimpaVar()
		M_CODINSCRICAOCOMPETICAO = 0
		M_CODCOMPETICAO = 0
		' A time-only literal equal to Date.MinValue, which Submit writes as NULL.
		M_DATCTRINCLUSAO = #12:00:00 AM#
		M_CODTIME = 0
		M_NOMCTRACESSO = String.Empty
		M_NOMCTRPROCESSO = String.Empty
		M_NUMRANKING = 0
		M_QTDPONTUACAO = 0
		' Marks the cleared record as new; AtualizaCampos overrides this with NoChange after
		' loading a row.
		iStatus = MConfig.enumDBStatus.Add
	End Sub

	''' <summary>
	''' Only sets the flag; the row is removed when Submit processes this record.
	''' </summary>
	Public Sub DeleteRecord()
		iStatus = MConfig.enumDBStatus.Delete
	End Sub
#End Region

End Class
