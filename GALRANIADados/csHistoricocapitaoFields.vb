''' <summary>
''' Holds the columns of one historico_capitao row plus a status flag that csHistoricocapitao.Submit
''' reads to choose INSERT, UPDATE or DELETE. Column setters promote NoChange to Edit but leave Add
''' and Delete alone. LimpaVar clears the columns and marks the record Add, and DeleteRecord marks
''' it Delete.
''' </summary>
Public Class csHistoricocapitaoFields

#Region "Variables"
	Private iStatus As MConfig.enumDBStatus
	Private M_CODHISTORICOCAPITAO As Integer
	Private M_CODESCALACAOJOGO As Integer
	Private M_DATCTRINCLUSAO As Date
	Private M_NOMCTRACESSO As String
	Private M_NOMCTRPROCESSO As String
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

	Public Property PKCODHISTORICOCAPITAO() As Integer
		Get
			Return M_CODHISTORICOCAPITAO
		End Get
		Set(ByVal Neew As Integer)
			M_CODHISTORICOCAPITAO = Neew
			' The key setter follows the same rule, so storing the generated key after an insert
			' does not change an Add status.
			If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
		End Set
	End Property

	Public Property CODESCALACAOJOGO() As Integer
		Get
			Return M_CODESCALACAOJOGO
		End Get
		Set(ByVal Neew As Integer)
			M_CODESCALACAOJOGO = Neew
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

#End Region

#Region "Methods"
	Public Sub LimpaVar()
		M_CODHISTORICOCAPITAO = 0
		M_CODESCALACAOJOGO = 0
		' A time-only literal, so the cleared date equals Date.MinValue.
		M_DATCTRINCLUSAO = #12:00:00 AM#
		M_NOMCTRACESSO = String.Empty
		M_NOMCTRPROCESSO = String.Empty
		' A cleared record is treated as new, so submitting it inserts a row.
		iStatus = MConfig.enumDBStatus.Add
	End Sub

	Public Sub DeleteRecord()
		iStatus = MConfig.enumDBStatus.Delete
	End Sub
#End Region

End Class
