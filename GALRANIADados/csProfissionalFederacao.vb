' Persists professional-federation records to a SQLite table and loads them back, on top of the
' field holder it inherits. Submit walks a list of holders and turns each one's Status into an
' INSERT, UPDATE or DELETE. It then writes back the generated key and marks the holder NoChange.
' The two GetDetail overloads run a SELECT through the DBAccess instance and pass the table to
' AtualizaCampos. AtualizaCampos either fills this object in place or builds a new list, chosen by
' inspecting its caller. Zero codes, empty strings and Date.MinValue stand for NULL in both
' directions.
Imports System.Data.SqlClient
Imports System.Data.SQLite

Public Class csProfissionalFederacao
    Inherits csProfissionalFederacaoFields


    ''' <summary>
    ''' One DBAccess per instance; every command and query of this class goes through it.
    ''' </summary>
    Private ADados As DBAccess = New DBAccess()

#Region "Metodos Utilitarios derivados da Classe"

	''' <summary>
	''' Wraps this object in a one-element list, so saving a single record follows the same path as
	''' a batch.
	''' </summary>
	Public Sub Submit()
		Dim csFieldsClass As csProfissionalFederacaoFields() = {Me}
		Submit(csFieldsClass.ToList)
	End Sub

	''' <summary>
	''' Each item's Status picks the statement: Add inserts, Edit updates by key and Delete removes
	''' by key. Items are executed one at a time, in list order, each as its own command, and each
	''' item's Status is reset after its command runs.
	''' </summary>
	Public Sub Submit(csFieldsClass As List(Of csProfissionalFederacaoFields))
		Dim cmd As SQLiteCommand
		Dim ParamPref As String = "@"
		For Each Item In csFieldsClass
			' Unchanged records cost no round trip; a holder fresh from GetDetail is skipped until
			' one of its setters moves it to Edit.
			If Item.Status = MConfig.enumDBStatus.NoChange Then Continue For
			cmd = New SQLiteCommand
			With cmd
				Select Case Item.Status
					Case MConfig.enumDBStatus.Add, MConfig.enumDBStatus.Edit
						If Item.Status = MConfig.enumDBStatus.Add Then
							' The trailing SELECT last_insert_rowid() makes the command yield the
							' key SQLite assigned to the new row, which is read back as iNovaChave
							' after execution.
							.CommandText = "INSERT INTO PROFISSIONAL_FEDERACAO (COD_FEDERACAO,NOM_PROFISSIONAL_FEDERACAO,DAT_CTR_INCLUSAO,NOM_CTR_ACESSO,NOM_CTR_PROCESSO,DAT_NASCIMENTO,IND_MASCULINO_FEMININO,COD_FUNCAO_TECNICA,DSC_FORMACAO_PROFISSIONAL,NUM_CPF,DSC_ENDERECO,NUM_TELEFONE,DSC_EMAIL,NUM_CELULAR,IMG_FOTO,IND_ATIVO,NOM_APELIDO_PROFISSIONAL_FEDERACAO)" & _
							  "VALUES (" & ParamPref & "COD_FEDERACAO," & ParamPref & "NOM_PROFISSIONAL_FEDERACAO," & ParamPref & "DAT_CTR_INCLUSAO," & ParamPref & "NOM_CTR_ACESSO," & ParamPref & "NOM_CTR_PROCESSO," & ParamPref & "DAT_NASCIMENTO," & ParamPref & "IND_MASCULINO_FEMININO," & ParamPref & "COD_FUNCAO_TECNICA," & ParamPref & "DSC_FORMACAO_PROFISSIONAL," & ParamPref & "NUM_CPF," & ParamPref & "DSC_ENDERECO," & ParamPref & "NUM_TELEFONE," & ParamPref & "DSC_EMAIL," & ParamPref & "NUM_CELULAR," & ParamPref & "IMG_FOTO," & ParamPref & "IND_ATIVO," & ParamPref & "NOM_APELIDO_PROFISSIONAL_FEDERACAO);SELECT last_insert_rowid();"
							.Parameters.Add(ParamPref & "COD_PROFISSIONAL_FEDERACAO", DbType.Int32)
						Else
							' Every column except the key is rewritten, not only the ones that
							' changed, so the whole object state overwrites the row matched by
							' COD_PROFISSIONAL_FEDERACAO.
							.CommandText = "UPDATE PROFISSIONAL_FEDERACAO SET COD_FEDERACAO = " & ParamPref & "COD_FEDERACAO,NOM_PROFISSIONAL_FEDERACAO = " & ParamPref & "NOM_PROFISSIONAL_FEDERACAO,DAT_CTR_INCLUSAO = " & ParamPref & "DAT_CTR_INCLUSAO,NOM_CTR_ACESSO = " & ParamPref & "NOM_CTR_ACESSO,NOM_CTR_PROCESSO = " & ParamPref & "NOM_CTR_PROCESSO,DAT_NASCIMENTO = " & ParamPref & "DAT_NASCIMENTO,IND_MASCULINO_FEMININO = " & ParamPref & "IND_MASCULINO_FEMININO,COD_FUNCAO_TECNICA = " & ParamPref & "COD_FUNCAO_TECNICA,DSC_FORMACAO_PROFISSIONAL = " & ParamPref & "DSC_FORMACAO_PROFISSIONAL,NUM_CPF = " & ParamPref & "NUM_CPF,DSC_ENDERECO = " & ParamPref & "DSC_ENDERECO,NUM_TELEFONE = " & ParamPref & "NUM_TELEFONE,DSC_EMAIL = " & ParamPref & "DSC_EMAIL,NUM_CELULAR = " & ParamPref & "NUM_CELULAR,IMG_FOTO = " & ParamPref & "IMG_FOTO,IND_ATIVO = " & ParamPref & "IND_ATIVO,NOM_APELIDO_PROFISSIONAL_FEDERACAO = " & ParamPref & "NOM_APELIDO_PROFISSIONAL_FEDERACAO WHERE COD_PROFISSIONAL_FEDERACAO  = " & ParamPref & "COD_PROFISSIONAL_FEDERACAO"
							.Parameters.Add(ParamPref & "COD_PROFISSIONAL_FEDERACAO", DbType.Int32).Direction = ParameterDirection.Input
							.Parameters(ParamPref & "COD_PROFISSIONAL_FEDERACAO").Value = Item.PKCODPROFISSIONALFEDERACAO
						End If
						' Sentinels become NULL: 0 for integer codes, String.Empty for text and
						' Date.MinValue for dates. For example, a CODFEDERACAO of 0 is stored as
						' NULL and reads back as 0 through AtualizaCampos, so 0 can never be kept
						' as a real value.
						.Parameters.Add(ParamPref & "COD_FEDERACAO", DbType.Int32).Value = IIf(Item.CODFEDERACAO = 0, DBNull.Value, Item.CODFEDERACAO)
						.Parameters.Add(ParamPref & "NOM_PROFISSIONAL_FEDERACAO", DbType.String, 80).Value = IIf(Item.NOMPROFISSIONALFEDERACAO = String.Empty, DBNull.Value, Item.NOMPROFISSIONALFEDERACAO)
						.Parameters.Add(ParamPref & "DAT_CTR_INCLUSAO", DbType.DateTime).Value = IIf(Item.DATCTRINCLUSAO = Date.MinValue, DBNull.Value, Item.DATCTRINCLUSAO)
						.Parameters.Add(ParamPref & "NOM_CTR_ACESSO", DbType.String, 80).Value = IIf(Item.NOMCTRACESSO = String.Empty, DBNull.Value, Item.NOMCTRACESSO)
						.Parameters.Add(ParamPref & "NOM_CTR_PROCESSO", DbType.String, 80).Value = IIf(Item.NOMCTRPROCESSO = String.Empty, DBNull.Value, Item.NOMCTRPROCESSO)
						.Parameters.Add(ParamPref & "DAT_NASCIMENTO", DbType.DateTime).Value = IIf(Item.DATNASCIMENTO = Date.MinValue, DBNull.Value, Item.DATNASCIMENTO)
						' Boolean flags have no sentinel and are always written as their value, so
						' False is stored as False rather than NULL.
						.Parameters.Add(ParamPref & "IND_MASCULINO_FEMININO", DbType.Boolean).Value = Item.INDMASCULINOFEMININO
						.Parameters.Add(ParamPref & "COD_FUNCAO_TECNICA", DbType.Int32).Value = IIf(Item.CODFUNCAOTECNICA = 0, DBNull.Value, Item.CODFUNCAOTECNICA)
						' The size passed is the declared parameter length; this text field is
						' given far more room than the others, whose sizes run from 15 to 100.
						.Parameters.Add(ParamPref & "DSC_FORMACAO_PROFISSIONAL", DbType.String, 1073741823).Value = IIf(Item.DSCFORMACAOPROFISSIONAL = String.Empty, DBNull.Value, Item.DSCFORMACAOPROFISSIONAL)
						.Parameters.Add(ParamPref & "NUM_CPF", DbType.String, 15).Value = IIf(Item.NUMCPF = String.Empty, DBNull.Value, Item.NUMCPF)
						.Parameters.Add(ParamPref & "DSC_ENDERECO", DbType.String, 100).Value = IIf(Item.DSCENDERECO = String.Empty, DBNull.Value, Item.DSCENDERECO)
						.Parameters.Add(ParamPref & "NUM_TELEFONE", DbType.String, 20).Value = IIf(Item.NUMTELEFONE = String.Empty, DBNull.Value, Item.NUMTELEFONE)
						.Parameters.Add(ParamPref & "DSC_EMAIL", DbType.String, 30).Value = IIf(Item.DSCEMAIL = String.Empty, DBNull.Value, Item.DSCEMAIL)
						.Parameters.Add(ParamPref & "NUM_CELULAR", DbType.String, 30).Value = IIf(Item.NUMCELULAR = String.Empty, DBNull.Value, Item.NUMCELULAR)
						.Parameters.Add(ParamPref & "IMG_FOTO", DbType.String, 100).Value = IIf(Item.IMGFOTO = String.Empty, DBNull.Value, Item.IMGFOTO)
						.Parameters.Add(ParamPref & "IND_ATIVO", DbType.Boolean).Value = Item.INDATIVO
						.Parameters.Add(ParamPref & "NOM_APELIDO_PROFISSIONAL_FEDERACAO", DbType.String, 40).Value = IIf(Item.NOMAPELIDOPROFISSIONALFEDERACAO = String.Empty, DBNull.Value, Item.NOMAPELIDOPROFISSIONALFEDERACAO)
					' Deletion binds only the key; every other field of the holder is ignored.
					Case MConfig.enumDBStatus.Delete
						.CommandText = "DELETE FROM PROFISSIONAL_FEDERACAO WHERE COD_PROFISSIONAL_FEDERACAO = " & ParamPref & "COD_PROFISSIONAL_FEDERACAO"
						.Parameters.Add(ParamPref & "COD_PROFISSIONAL_FEDERACAO", DbType.Int32).Value = Item.PKCODPROFISSIONALFEDERACAO
				End Select
			End With
			' For an insert the returned integer is taken as the new key; for an update or a
			' delete it is read but not used.
			Dim iNovaChave As Integer = ADados.ExecuteCommand(cmd, CommandType.Text)
			If Item.Status = MConfig.enumDBStatus.Add Then
				' Setting the key here does not turn Status into Edit, because Status is still Add
				' and the setter only promotes NoChange.
				Item.PKCODPROFISSIONALFEDERACAO = iNovaChave
			End If
			' Reset only after the key is written so the item is not resubmitted; resetting before
			' the key assignment would let the key setter flip it to Edit.
			Item.Status = MConfig.enumDBStatus.NoChange
		Next
	End Sub

	''' <summary>
	''' Maps query rows onto field holders. The caller's first parameter name decides between
	''' building a new list and overwriting Me. Only a caller whose first parameter is sWhere gets a
	''' list back; any other caller gets Nothing, and Me ends up holding the last row read.
	''' </summary>
	Private Function AtualizaCampos(dtbAtualiza As DataTable) As List(Of csProfissionalFederacaoFields)
		Dim ClasseList As List(Of csProfissionalFederacaoFields)
		Dim Classe As csProfissionalFederacaoFields
		Dim drwLinha As DataRow
		' Frame 1 of the stack trace is the method that called this one, so the check depends on
		' that caller keeping its own frame, which is why the sWhere overload is marked
		' NoInlining.
		Dim CriarListaNova As Boolean = New System.Diagnostics.StackTrace(True).GetFrame(1).GetMethod.GetParameters(0).Name = "sWhere"
		If CriarListaNova Then ClasseList = New List(Of csProfissionalFederacaoFields)()
		For Each drwLinha In dtbAtualiza.Rows
			If CriarListaNova Then
				Classe = New csProfissionalFederacaoFields
			Else
				Classe = Me
			End If
			' LimpaVar sets Status to Add, and the setters that follow leave Add untouched, so
			' copying the row's values never yields Edit; Status is forced to NoChange once all
			' columns are copied.
			Classe.LimpaVar()
			With drwLinha
				' NULL becomes the same sentinels Submit turns back into NULL: 0 for codes and
				' Date.MinValue for dates.
				Classe.PKCODPROFISSIONALFEDERACAO = IIf(.Item("COD_PROFISSIONAL_FEDERACAO") Is DBNull.Value, 0, .Item("COD_PROFISSIONAL_FEDERACAO"))
				Classe.CODFEDERACAO = IIf(.Item("COD_FEDERACAO") Is DBNull.Value, 0, .Item("COD_FEDERACAO"))
				' Concatenating with an empty string turns a DBNull column into String.Empty, the
				' text sentinel Submit writes as NULL.
				Classe.NOMPROFISSIONALFEDERACAO = .Item("NOM_PROFISSIONAL_FEDERACAO") & ""
				Classe.DATCTRINCLUSAO = IIf(.Item("DAT_CTR_INCLUSAO") Is DBNull.Value, Date.MinValue, .Item("DAT_CTR_INCLUSAO"))
				Classe.NOMCTRACESSO = .Item("NOM_CTR_ACESSO") & ""
				Classe.NOMCTRPROCESSO = .Item("NOM_CTR_PROCESSO") & ""
				Classe.DATNASCIMENTO = IIf(.Item("DAT_NASCIMENTO") Is DBNull.Value, Date.MinValue, .Item("DAT_NASCIMENTO"))
				Classe.INDMASCULINOFEMININO = .Item("IND_MASCULINO_FEMININO") & ""
				Classe.CODFUNCAOTECNICA = IIf(.Item("COD_FUNCAO_TECNICA") Is DBNull.Value, 0, .Item("COD_FUNCAO_TECNICA"))
				Classe.DSCFORMACAOPROFISSIONAL = .Item("DSC_FORMACAO_PROFISSIONAL") & ""
				Classe.NUMCPF = .Item("NUM_CPF") & ""
				Classe.DSCENDERECO = .Item("DSC_ENDERECO") & ""
				Classe.NUMTELEFONE = .Item("NUM_TELEFONE") & ""
				Classe.DSCEMAIL = .Item("DSC_EMAIL") & ""
				Classe.NUMCELULAR = .Item("NUM_CELULAR") & ""
				Classe.IMGFOTO = .Item("IMG_FOTO") & ""
				Classe.INDATIVO = .Item("IND_ATIVO") & ""
				Classe.NOMAPELIDOPROFISSIONALFEDERACAO = .Item("NOM_APELIDO_PROFISSIONAL_FEDERACAO") & ""
				Classe.Status = MConfig.enumDBStatus.NoChange
			End With
			If CriarListaNova Then ClasseList.Add(Classe)
		Next
		Return ClasseList
	End Function

	''' <summary>
	''' Loads one record by key into this object itself and returns nothing. With no matching row
	''' the loop in AtualizaCampos never runs, so the object keeps its previous values and Status.
	''' </summary>
	Public Sub GetDetail(PKCODPROFISSIONALFEDERACAO As Int32)
		' The key is an Int32, so concatenating it into the SQL text yields only a number.
		Dim sFrom As String = "select * from profissional_federacao where cod_profissional_federacao = " & PKCODPROFISSIONALFEDERACAO
		Dim dtbAtualiza As New DataTable
		dtbAtualiza = ADados.ConsultarSQL(sFrom)
		AtualizaCampos(dtbAtualiza)
	End Sub

	''' <summary>
	''' NoInlining keeps this method as its own stack frame so AtualizaCampos can recognise it by
	''' its sWhere parameter and build a list.
	''' </summary>
	<System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)> _
	Public Function GetDetail(sWhere As String) As List(Of csProfissionalFederacaoFields)
		' Returns new, separate holders, all marked NoChange; a blank or whitespace-only sWhere
		' selects every row of the table.
		Dim sFrom As String = "select * from profissional_federacao "
		If Trim(sWhere) <> String.Empty Then sFrom += " where " & sWhere
		Dim dtbAtualiza As New DataTable
		dtbAtualiza = ADados.ConsultarSQL(sFrom)
		Dim ListClasse As List(Of csProfissionalFederacaoFields) = AtualizaCampos(dtbAtualiza)
		' An empty result still yields an empty list rather than Nothing.
		If IsNothing(ListClasse) Then Return New List(Of csProfissionalFederacaoFields)() Else Return ListClasse
	End Function

#End Region


End Class
