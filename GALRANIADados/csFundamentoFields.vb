''' <summary>
''' Holds the column values of one record as typed properties, plus a status flag that says what a
''' save routine should do with it. Every column setter turns NoChange into Edit and leaves Add or
''' Delete alone. LimpaVar clears every column and marks the record Add, and DeleteRecord marks it
''' Delete. Code that loads a record must therefore set Status to NoChange after filling the
''' columns, or the setters leave it marked as changed.
''' </summary>
Public Class csFundamentoFields

#Region "Variables"
	''' <summary>
	''' Pending database action for this record. Status writes it without any rule, while every
	''' column setter may change it.
	''' </summary>
	Private iStatus As MConfig.enumDBStatus
	Private M_CODFUNDAMENTO As Integer
	Private M_NOMFUNDAMENTO As String
	Private M_INDFALTA As Boolean
	Private M_INDPONTO As Boolean
	Private M_QTDPONTO As Integer
	Private M_DATCTRINCLUSAO As Date
	Private M_SGLFUNDAMENTO As String
	Private M_NOMCTRACESSO As String
	Private M_NOMCTRPROCESSO As String
	Private M_CODMODALIDADEESPORTIVA As Integer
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

	Public Property PKCODFUNDAMENTO() As Integer
		Get
			Return M_CODFUNDAMENTO
		End Get
		Set(ByVal Neew As Integer)
			M_CODFUNDAMENTO = Neew
			' Only NoChange is turned into Edit, so a record already marked Add or Delete keeps
			' that mark. Assigning the same value again still counts as a change.
			If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
		End Set
	End Property

	Public Property NOMFUNDAMENTO() As String
		Get
			Return M_NOMFUNDAMENTO
		End Get
		Set(ByVal Neew As String)
			M_NOMFUNDAMENTO = Neew
			If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
		End Set
	End Property

	Public Property INDFALTA() As Boolean
		Get
			Return M_INDFALTA
		End Get
		Set(ByVal Neew As Boolean)
			M_INDFALTA = Neew
			If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
		End Set
	End Property

	Public Property INDPONTO() As Boolean
		Get
			Return M_INDPONTO
		End Get
		Set(ByVal Neew As Boolean)
			M_INDPONTO = Neew
			If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
		End Set
	End Property

	Public Property QTDPONTO() As Integer
		Get
			Return M_QTDPONTO
		End Get
		Set(ByVal Neew As Integer)
			M_QTDPONTO = Neew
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

	Public Property SGLFUNDAMENTO() As String
		Get
			Return M_SGLFUNDAMENTO
		End Get
		Set(ByVal Neew As String)
			M_SGLFUNDAMENTO = Neew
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

	Public Property CODMODALIDADEESPORTIVA() As Integer
		Get
			Return M_CODMODALIDADEESPORTIVA
		End Get
		Set(ByVal Neew As Integer)
			M_CODMODALIDADEESPORTIVA = Neew
			If iStatus = MConfig.enumDBStatus.NoChange Then iStatus = MConfig.enumDBStatus.Edit
		End Set
	End Property

#End Region

#Region "Methods"
	''' <summary>
	''' Writes the backing fields directly rather than through the properties, so the setters'
	''' status rule does not run, then marks the record as new.
	''' </summary>
	Public Sub LimpaVar()
		M_CODFUNDAMENTO = 0
		M_NOMFUNDAMENTO = String.Empty
		M_INDFALTA = False
		M_INDPONTO = False
		M_QTDPONTO = 0
		' A time-only date literal carries the date 1 January of year 1, so the cleared date
		' equals Date.MinValue.
		M_DATCTRINCLUSAO = #12:00:00 AM#
		M_SGLFUNDAMENTO = String.Empty
		M_NOMCTRACESSO = String.Empty
		M_NOMCTRPROCESSO = String.Empty
		M_CODMODALIDADEESPORTIVA = 0
		iStatus = MConfig.enumDBStatus.Add
	End Sub

	''' <summary>
	''' Only changes the status; no database access happens here.
	''' </summary>
	Public Sub DeleteRecord()
		iStatus = MConfig.enumDBStatus.Delete
	End Sub
#End Region

End Class
