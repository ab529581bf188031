''' <summary>
''' Maps rows of the PUNICAO table to in-memory objects and writes changes back through a DBAccess
''' helper, using a status flag on each object to decide which SQL to run. The field classes keep
''' one private variable per column, and every column setter moves a NoChange object to Edit;
''' LimpaVar marks an object Add and DeleteRecord marks it Delete. csPunicao inherits the PUNICAO
''' field class. Its GetDetail runs a SELECT, and AtualizaCampos copies each row into either the
''' instance itself or new field objects, then resets them to NoChange. Submit turns each object not
''' at NoChange into an INSERT, UPDATE or DELETE and then sets it back to NoChange. The motivo class
''' holds the same kind of status-tracked fields for a different set of columns.
''' </summary>
Public Class csMotivoamareloFields
#Region " Private Variables "
		''' <summary>
		''' Tracks the pending database action; column setters change it only from NoChange to Edit,
		''' so an Add or Delete state survives later field edits.
		''' </summary>
		Dim iStatus As MConfig.enumDBStatus
		Dim M_CODMOTIVOAMARELO As Integer
		Dim M_DSCMOTIVOAMARELO As String
		''' <summary>
		''' Holds Date.MinValue after LimpaVar, because assigning Nothing to a Date yields the
		''' type's default value.
		''' </summary>
		Dim M_DATCTRINCLUSAO As Date
		Dim M_NOMCTRACESSO As String
		Dim M_NOMCTRPROCESSO As String
#End Region

#Region " Properties "
		''' <summary>
		''' Plain setter with no side effects, so callers can force any state, including a reset to
		''' NoChange after a save.
		''' </summary>
		Public Property Status() As MConfig.enumDBStatus
			Get
				Return iStatus
		End Get
			Set(ByVal value As MConfig.enumDBStatus)
				iStatus = value
		End Set
		End Property

		Public Property PKCODMOTIVOAMARELO() As Integer
			Get
				Return M_CODMOTIVOAMARELO
		End Get
			Set(ByVal value As Integer)
				M_CODMOTIVOAMARELO = value
				' Only NoChange becomes Edit; Add and Delete are kept, so filling a new record
				' after LimpaVar leaves it marked as new.
				If Me.iStatus = MConfig.enumDBStatus.NoChange Then Me.iStatus = MConfig.enumDBStatus.Edit
		End Set
		End Property

		Public Property DSCMOTIVOAMARELO() As String
			Get
				Return M_DSCMOTIVOAMARELO
		End Get
			Set(ByVal value As String)
				M_DSCMOTIVOAMARELO = value
				If Me.iStatus = MConfig.enumDBStatus.NoChange Then Me.iStatus = MConfig.enumDBStatus.Edit
		End Set
		End Property

		Public Property DATCTRINCLUSAO() As Date
			Get
				Return M_DATCTRINCLUSAO
		End Get
			Set(ByVal value As Date)
				M_DATCTRINCLUSAO = value
				If Me.iStatus = MConfig.enumDBStatus.NoChange Then Me.iStatus = MConfig.enumDBStatus.Edit
		End Set
		End Property

		Public Property NOMCTRACESSO() As String
			Get
				Return M_NOMCTRACESSO
		End Get
			Set(ByVal value As String)
				M_NOMCTRACESSO = value
				If Me.iStatus = MConfig.enumDBStatus.NoChange Then Me.iStatus = MConfig.enumDBStatus.Edit
		End Set
		End Property

		Public Property NOMCTRPROCESSO() As String
			Get
				Return M_NOMCTRPROCESSO
		End Get
			Set(ByVal value As String)
				M_NOMCTRPROCESSO = value
				If Me.iStatus = MConfig.enumDBStatus.NoChange Then Me.iStatus = MConfig.enumDBStatus.Edit
		End Set
		End Property

#End Region

#Region " Class Functions "
		''' <summary>
		''' Resets every column to its empty value and marks the object Add, so it is treated as a
		''' new row rather than an edit.
		''' </summary>
		Public Sub LimpaVar()
			M_CODMOTIVOAMARELO = 0
			M_DSCMOTIVOAMARELO = String.Empty
			M_DATCTRINCLUSAO = Nothing
			M_NOMCTRACESSO = String.Empty
			M_NOMCTRPROCESSO = String.Empty
			iStatus = MConfig.enumDBStatus.Add
		End Sub

		''' <summary>
		''' Only changes the flag; column values stay in place, and later setters leave Delete
		''' untouched because they act only on NoChange.
		''' </summary>
		Public Sub DeleteRecord()
			Me.iStatus = MConfig.enumDBStatus.Delete
		End Sub
#End Region

	End Class
''' <summary>
''' Adds persistence to the field class: it reads PUNICAO rows into itself or into new field objects
''' and writes pending changes back through its own DBAccess instance.
''' </summary>
Public Class csPunicao
	Inherits csPunicaoFields
			
		''' <summary>
		''' One helper per csPunicao object; every query and command issued by this instance goes
		''' through it.
		''' </summary>
		Private ADados As New DBAccess
		
		''' <summary>
		''' Saves only this object by wrapping it in a one-item list, so single and batch saves
		''' share the same statement building and status handling.
		''' </summary>
		Public Sub Submit()
			
			Dim oAux As List(Of csPunicaoFields)
			
			oAux = New List(Of csPunicaoFields)
			
			oAux.Add(Me)
			
			Me.Submit(oAux)
			
		End Sub

		''' <summary>
		''' Handles records in list order, each with a new command; if a command throws, the records
		''' before it have already been reset to NoChange while it and later ones keep their status.
		''' </summary>
		Public Sub Submit(ByVal csFieldsClass As List(Of csPunicaoFields))
			Const C_STR_PREFIX_PARAM As String = "@"
			Dim oDBCommand As SQLite.SQLiteCommand

				For Each oCSfield As csPunicaoFields In csFieldsClass

					' Unchanged records issue no SQL at all.
					If oCSfield.Status = MConfig.enumDBStatus.NoChange Then Continue For

					oDBCommand = New SQLite.SQLiteCommand

					With oDBCommand
					' Add and Edit share the column parameters added below; only the statement
					' text and the key handling differ.
					Select Case oCSfield.Status
						Case MConfig.enumDBStatus.Add, MConfig.enumDBStatus.Edit

						' Example: after LimpaVar and a few setters the status is still Add, so
						' this branch builds an INSERT and the key comes back from the database
						' instead of from PKCODPUNICAO.
						If oCSfield.Status = MConfig.enumDBStatus.Add Then

								.CommandText = "INSERT INTO PUNICAO(COD_TIPO_PUNICAO,COD_JOGO,COD_ITEM_PROCESSO_EDITAL_TJD,COD_PENALIDADE_ATLETA,DSC_REU,COD_ATLETA,COD_PROFISSIONAL_FILIADO,COD_OFICIAL,COD_FILIADO,DSC_PUNICAO,IND_ABSOLVIDO,IND_CUMPRIDA,IND_VIGOR,IND_MULTA,IND_MULTA_PAGA,QTD_JOGO,QTD_JOGO_EXIBICAO,QTD_DIA,QTD_PONTO,COD_FASE_COMPETICAO,DAT_CTR_INCLUSAO,NOM_CTR_ACESSO,NOM_CTR_PROCESSO)VALUES (@COD_TIPO_PUNICAO,@COD_JOGO,@COD_ITEM_PROCESSO_EDITAL_TJD,@COD_PENALIDADE_ATLETA,@DSC_REU,@COD_ATLETA,@COD_PROFISSIONAL_FILIADO,@COD_OFICIAL,@COD_FILIADO,@DSC_PUNICAO,@IND_ABSOLVIDO,@IND_CUMPRIDA,@IND_VIGOR,@IND_MULTA,@IND_MULTA_PAGA,@QTD_JOGO,@QTD_JOGO_EXIBICAO,@QTD_DIA,@QTD_PONTO,@COD_FASE_COMPETICAO,@DAT_CTR_INCLUSAO,@NOM_CTR_ACESSO,@NOM_CTR_PROCESSO);"

								'When adding a record with identity column, add the Select statement to the SQL string
								.CommandText &= "SELECT last_insert_rowid();"

								' No value is assigned to this key parameter; the INSERT lists
								' every column except COD_PUNICAO, leaving the key to the
								' database.
								.Parameters.Add(C_STR_PREFIX_PARAM & "COD_PUNICAO", DbType.Int32)

						Else

								' Rewrites every column, not only those that changed, and matches
								' the row by its key, so changing PKCODPUNICAO on a loaded object
								' makes this update a different row.
								.CommandText = "UPDATE PUNICAO SET COD_TIPO_PUNICAO = @COD_TIPO_PUNICAO,COD_JOGO = @COD_JOGO,COD_ITEM_PROCESSO_EDITAL_TJD = @COD_ITEM_PROCESSO_EDITAL_TJD,COD_PENALIDADE_ATLETA = @COD_PENALIDADE_ATLETA,DSC_REU = @DSC_REU,COD_ATLETA = @COD_ATLETA,COD_PROFISSIONAL_FILIADO = @COD_PROFISSIONAL_FILIADO,COD_OFICIAL = @COD_OFICIAL,COD_FILIADO = @COD_FILIADO,DSC_PUNICAO = @DSC_PUNICAO,IND_ABSOLVIDO = @IND_ABSOLVIDO,IND_CUMPRIDA = @IND_CUMPRIDA,IND_VIGOR = @IND_VIGOR,IND_MULTA = @IND_MULTA,IND_MULTA_PAGA = @IND_MULTA_PAGA,QTD_JOGO = @QTD_JOGO,QTD_JOGO_EXIBICAO = @QTD_JOGO_EXIBICAO,QTD_DIA = @QTD_DIA,QTD_PONTO = @QTD_PONTO,COD_FASE_COMPETICAO = @COD_FASE_COMPETICAO,DAT_CTR_INCLUSAO = @DAT_CTR_INCLUSAO,NOM_CTR_ACESSO = @NOM_CTR_ACESSO,NOM_CTR_PROCESSO = @NOM_CTR_PROCESSO" & " WHERE COD_PUNICAO = @COD_PUNICAO"
								.Parameters.Add(C_STR_PREFIX_PARAM & "COD_PUNICAO", DbType.Int32).Direction = ParameterDirection.Input
								.Parameters(C_STR_PREFIX_PARAM & "COD_PUNICAO").Value = oCSfield.PKCODPUNICAO
						End If

						' The same parameter set serves both statements; each name must match a
						' placeholder in the SQL text above, since parameters bind by name.
						.Parameters.Add(C_STR_PREFIX_PARAM & "COD_TIPO_PUNICAO", DbType.Int32).Value = oCSfield.CODTIPOPUNICAO
						.Parameters.Add(C_STR_PREFIX_PARAM & "COD_JOGO", DbType.Int32).Value = oCSfield.CODJOGO
						.Parameters.Add(C_STR_PREFIX_PARAM & "COD_ITEM_PROCESSO_EDITAL_TJD", DbType.Int32).Value = oCSfield.CODITEMPROCESSOEDITALTJD
						.Parameters.Add(C_STR_PREFIX_PARAM & "COD_PENALIDADE_ATLETA", DbType.Int32).Value = oCSfield.CODPENALIDADEATLETA
						.Parameters.Add(C_STR_PREFIX_PARAM & "DSC_REU", DbType.String).Value = oCSfield.DSCREU
						.Parameters.Add(C_STR_PREFIX_PARAM & "COD_ATLETA", DbType.Int32).Value = oCSfield.CODATLETA
						.Parameters.Add(C_STR_PREFIX_PARAM & "COD_PROFISSIONAL_FILIADO", DbType.Int32).Value = oCSfield.CODPROFISSIONALFILIADO
						.Parameters.Add(C_STR_PREFIX_PARAM & "COD_OFICIAL", DbType.Int32).Value = oCSfield.CODOFICIAL
						.Parameters.Add(C_STR_PREFIX_PARAM & "COD_FILIADO", DbType.Int32).Value = oCSfield.CODFILIADO
						.Parameters.Add(C_STR_PREFIX_PARAM & "DSC_PUNICAO", DbType.String).Value = oCSfield.DSCPUNICAO
						.Parameters.Add(C_STR_PREFIX_PARAM & "IND_ABSOLVIDO", DbType.Boolean).Value = oCSfield.INDABSOLVIDO
						.Parameters.Add(C_STR_PREFIX_PARAM & "IND_CUMPRIDA", DbType.Boolean).Value = oCSfield.INDCUMPRIDA
						.Parameters.Add(C_STR_PREFIX_PARAM & "IND_VIGOR", DbType.Boolean).Value = oCSfield.INDVIGOR
						.Parameters.Add(C_STR_PREFIX_PARAM & "IND_MULTA", DbType.Boolean).Value = oCSfield.INDMULTA
						.Parameters.Add(C_STR_PREFIX_PARAM & "IND_MULTA_PAGA", DbType.Boolean).Value = oCSfield.INDMULTAPAGA
						.Parameters.Add(C_STR_PREFIX_PARAM & "QTD_JOGO", DbType.Int32).Value = oCSfield.QTDJOGO
						.Parameters.Add(C_STR_PREFIX_PARAM & "QTD_JOGO_EXIBICAO", DbType.Int32).Value = oCSfield.QTDJOGOEXIBICAO
						.Parameters.Add(C_STR_PREFIX_PARAM & "QTD_DIA", DbType.Int32).Value = oCSfield.QTDDIA
						.Parameters.Add(C_STR_PREFIX_PARAM & "QTD_PONTO", DbType.Int32).Value = oCSfield.QTDPONTO
						.Parameters.Add(C_STR_PREFIX_PARAM & "COD_FASE_COMPETICAO", DbType.Int32).Value = oCSfield.CODFASECOMPETICAO
						' A date read back as Date.MinValue from a NULL column is written as that
						' date, not as NULL.
						.Parameters.Add(C_STR_PREFIX_PARAM & "DAT_CTR_INCLUSAO", DbType.DateTime).Value = oCSfield.DATCTRINCLUSAO
						.Parameters.Add(C_STR_PREFIX_PARAM & "NOM_CTR_ACESSO", DbType.String).Value = oCSfield.NOMCTRACESSO
						.Parameters.Add(C_STR_PREFIX_PARAM & "NOM_CTR_PROCESSO", DbType.String).Value = oCSfield.NOMCTRPROCESSO

						' A delete needs only the key; the other column values are not sent.
						Case MConfig.enumDBStatus.Delete

					.CommandText = "DELETE FROM PUNICAO WHERE COD_PUNICAO = @COD_PUNICAO"

					.Parameters.Add(C_STR_PREFIX_PARAM & "COD_PUNICAO", DbType.Int32).Value = oCSfield.PKCODPUNICAO

					End Select
					End With

					' For inserts, the value ExecuteCommand returns is stored as the record's key;
					' the setter keeps status Add here, because it only upgrades NoChange.
					If oCSfield.Status = MConfig.enumDBStatus.Add Then
						oCSfield.PKCODPUNICAO = ADados.ExecuteCommand(oDBCommand, System.Data.CommandType.Text)
					Else
						ADados.ExecuteCommand(oDBCommand, System.Data.CommandType.Text)
					End If

					' Reset after execution so that calling Submit again on the same objects runs
					' nothing; a deleted object stays in memory with its old values.
					oCSfield.Status = MConfig.enumDBStatus.NoChange

				Next
		End Sub


		''' <summary>
		''' Fills field objects from a query result, and the mode depends on which GetDetail
		''' overload called it.
		''' </summary>
		Private Function AtualizaCampos( ByVal dtbAtualiza As DataTable) As List(Of csPunicaoFields)

			Dim blnMultiRow As Boolean
			Dim oPunicao As csPunicaoFields

			' Looks one frame up the call stack. When the caller's first parameter is named
			' sWhere, as in the list overload of GetDetail, each row gets a new object; otherwise
			' rows are copied into Me. Renaming that parameter switches the mode.
			blnMultiRow = (New StackTrace(True)).GetFrame(1).GetMethod.GetParameters(0).Name = "sWhere"

			' In single-object mode no list is created, so the function returns Nothing.
			If blnMultiRow Then
				AtualizaCampos = New List(Of csPunicaoFields)
			End If

			'  Assign the values from the table to the class
			For Each dtrItem As DataRow In dtbAtualiza.Rows

				If blnMultiRow Then
					oPunicao = New csPunicaoFields
				Else
					' With several rows in single-object mode, each row overwrites the previous
					' one and Me ends up holding the last. With no rows, Me is left unchanged
					' because LimpaVar is never reached.
					oPunicao = Me
				End If

				' Clears the values and sets status to Add, so the setters below keep Add instead
				' of switching to Edit.
				oPunicao.LimpaVar()

				With dtrItem

					' IIf evaluates both branches and returns Object, so each column is read twice
					' and converted by late binding to the property's type; NULL becomes 0, an
					' empty string, False or Date.MinValue.
					oPunicao.PKCODPUNICAO = IIf(.Item("COD_PUNICAO") Is DBNull.Value, 0, .Item("COD_PUNICAO"))
					oPunicao.CODTIPOPUNICAO = IIf(.Item("COD_TIPO_PUNICAO") Is DBNull.Value, 0, .Item("COD_TIPO_PUNICAO"))
					oPunicao.CODJOGO = IIf(.Item("COD_JOGO") Is DBNull.Value, 0, .Item("COD_JOGO"))
					oPunicao.CODITEMPROCESSOEDITALTJD = IIf(.Item("COD_ITEM_PROCESSO_EDITAL_TJD") Is DBNull.Value, 0, .Item("COD_ITEM_PROCESSO_EDITAL_TJD"))
					oPunicao.CODPENALIDADEATLETA = IIf(.Item("COD_PENALIDADE_ATLETA") Is DBNull.Value, 0, .Item("COD_PENALIDADE_ATLETA"))
					oPunicao.DSCREU = IIf(.Item("DSC_REU") Is DBNull.Value, String.Empty, .Item("DSC_REU"))
					oPunicao.CODATLETA = IIf(.Item("COD_ATLETA") Is DBNull.Value, 0, .Item("COD_ATLETA"))
					oPunicao.CODPROFISSIONALFILIADO = IIf(.Item("COD_PROFISSIONAL_FILIADO") Is DBNull.Value, 0, .Item("COD_PROFISSIONAL_FILIADO"))
					oPunicao.CODOFICIAL = IIf(.Item("COD_OFICIAL") Is DBNull.Value, 0, .Item("COD_OFICIAL"))
					oPunicao.CODFILIADO = IIf(.Item("COD_FILIADO") Is DBNull.Value, 0, .Item("COD_FILIADO"))
					oPunicao.DSCPUNICAO = IIf(.Item("DSC_PUNICAO") Is DBNull.Value, String.Empty, .Item("DSC_PUNICAO"))
					oPunicao.INDABSOLVIDO = IIf(.Item("IND_ABSOLVIDO") Is DBNull.Value, False, .Item("IND_ABSOLVIDO"))
					oPunicao.INDCUMPRIDA = IIf(.Item("IND_CUMPRIDA") Is DBNull.Value, False, .Item("IND_CUMPRIDA"))
					oPunicao.INDVIGOR = IIf(.Item("IND_VIGOR") Is DBNull.Value, False, .Item("IND_VIGOR"))
					oPunicao.INDMULTA = IIf(.Item("IND_MULTA") Is DBNull.Value, False, .Item("IND_MULTA"))
					oPunicao.INDMULTAPAGA = IIf(.Item("IND_MULTA_PAGA") Is DBNull.Value, False, .Item("IND_MULTA_PAGA"))
					oPunicao.QTDJOGO = IIf(.Item("QTD_JOGO") Is DBNull.Value, 0, .Item("QTD_JOGO"))
					oPunicao.QTDJOGOEXIBICAO = IIf(.Item("QTD_JOGO_EXIBICAO") Is DBNull.Value, 0, .Item("QTD_JOGO_EXIBICAO"))
					oPunicao.QTDDIA = IIf(.Item("QTD_DIA") Is DBNull.Value, 0, .Item("QTD_DIA"))
					oPunicao.QTDPONTO = IIf(.Item("QTD_PONTO") Is DBNull.Value, 0, .Item("QTD_PONTO"))
					oPunicao.CODFASECOMPETICAO = IIf(.Item("COD_FASE_COMPETICAO") Is DBNull.Value, 0, .Item("COD_FASE_COMPETICAO"))
					' Date.MinValue equals the value LimpaVar leaves, so a NULL date reads the
					' same as a cleared object.
					oPunicao.DATCTRINCLUSAO = IIf(.Item("DAT_CTR_INCLUSAO") Is DBNull.Value, Date.MinValue, .Item("DAT_CTR_INCLUSAO"))
					oPunicao.NOMCTRACESSO = IIf(.Item("NOM_CTR_ACESSO") Is DBNull.Value, String.Empty, .Item("NOM_CTR_ACESSO"))
					oPunicao.NOMCTRPROCESSO = IIf(.Item("NOM_CTR_PROCESSO") Is DBNull.Value, String.Empty, .Item("NOM_CTR_PROCESSO"))

					' Must come after all the assignments: the setters above leave the status at
					' Add, and this marks the loaded object as matching the database.
					oPunicao.Status = MConfig.enumDBStatus.NoChange

				End With

				If blnMultiRow Then AtualizaCampos.Add(oPunicao)

			Next

		End Function


		''' <summary>
		''' Loads the row with the given key into this object by concatenating the integer into the
		''' WHERE clause; if no row matches, the object keeps its previous values and status.
		''' </summary>
		Public Sub GetDetail(ByVal PKCODPUNICAO As Integer)

			Dim sSQL As String

			Dim dtbAtualiza As New DataTable

			sSQL = "select * from PUNICAO where cod_PUNICAO = " & CStr(PKCODPUNICAO)

			dtbAtualiza = ADados.ConsultarSQL(sSQL)

			AtualizaCampos(dtbAtualiza)

		End Sub


		''' <summary>
		''' NoInlining keeps this method as a real stack frame, which AtualizaCampos relies on to
		''' detect that the list overload called it.
		''' </summary>
		<System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)> _
		Public Function GetDetail(ByVal sWhere As String) As List(Of csPunicaoFields)

			Dim sSQL As String

			Dim dtbAtualiza As New DataTable

			sSQL = "select * from PUNICAO"

			' A blank or whitespace-only filter selects every row. Otherwise the text is appended
			' verbatim after WHERE, so "COD_JOGO = 5" gives select * from PUNICAO where COD_JOGO =
			' 5.
			If Trim(sWhere) <> String.Empty Then
				sSQL = sSQL & " where " & sWhere
			End If

			dtbAtualiza = ADados.ConsultarSQL(sSQL)

			GetDetail = AtualizaCampos(dtbAtualiza)

			' Ensures callers always receive a list, never Nothing; a query with no rows yields an
			' empty list.
			If IsNothing(GetDetail) Then
				GetDetail = New List(Of csPunicaoFields)
			End If

		End Function

	End Class
''' <summary>
''' Holds one PUNICAO row as typed properties plus a status flag that tells Submit whether to
''' insert, update, delete or skip it.
''' </summary>
Public Class csPunicaoFields
#Region " Private Variables "
	  ''' <summary>
	  ''' A new instance starts at the enum's zero value until LimpaVar, AtualizaCampos or the
	  ''' Status property sets it.
	  ''' </summary>
	  Dim iStatus As MConfig.enumDBStatus
      Dim M_CODPUNICAO As Integer
      Dim M_CODTIPOPUNICAO As Integer
      Dim M_CODJOGO As Integer
      Dim M_CODITEMPROCESSOEDITALTJD As Integer
      Dim M_CODPENALIDADEATLETA As Integer
      Dim M_DSCREU As String
      Dim M_CODATLETA As Integer
      Dim M_CODPROFISSIONALFILIADO As Integer
      Dim M_CODOFICIAL As Integer
      Dim M_CODFILIADO As Integer
      Dim M_DSCPUNICAO As String
      Dim M_INDABSOLVIDO As Boolean
      Dim M_INDCUMPRIDA As Boolean
      Dim M_INDVIGOR As Boolean
      Dim M_INDMULTA As Boolean
      Dim M_INDMULTAPAGA As Boolean
      Dim M_QTDJOGO As Integer
      Dim M_QTDJOGOEXIBICAO As Integer
      Dim M_QTDDIA As Integer
      Dim M_QTDPONTO As Integer
      Dim M_CODFASECOMPETICAO As Integer
      Dim M_DATCTRINCLUSAO As Date
      Dim M_NOMCTRACESSO As String
      Dim M_NOMCTRPROCESSO As String
#End Region

#Region " Properties "
		Public Property Status() As MConfig.enumDBStatus
	  Get
			Return iStatus
		End Get
	  Set(ByVal value As MConfig.enumDBStatus)
			iStatus = value
		End Set
	  End Property

      ''' <summary>
      ''' Submit uses this key both in the UPDATE's WHERE clause and in the DELETE; for an Add it is
      ''' overwritten with the key the insert returns.
      ''' </summary>
      Public Property PKCODPUNICAO() As Integer
	  Get
			Return M_CODPUNICAO
		End Get
	  Set(ByVal value As Integer)
			M_CODPUNICAO = value
			If Me.iStatus = MConfig.enumDBStatus.NoChange Then Me.iStatus = MConfig.enumDBStatus.Edit
		End Set
	  End Property

      Public Property CODTIPOPUNICAO() As Integer
      Get
          Return M_CODTIPOPUNICAO
      End Get
      Set(ByVal value As Integer)
          M_CODTIPOPUNICAO = value
          If Me.iStatus = MConfig.enumDBStatus.NoChange Then Me.iStatus = MConfig.enumDBStatus.Edit
      End Set
      End Property

      Public Property CODJOGO() As Integer
      Get
          Return M_CODJOGO
      End Get
      Set(ByVal value As Integer)
          M_CODJOGO = value
          If Me.iStatus = MConfig.enumDBStatus.NoChange Then Me.iStatus = MConfig.enumDBStatus.Edit
      End Set
      End Property

      Public Property CODITEMPROCESSOEDITALTJD() As Integer
      Get
          Return M_CODITEMPROCESSOEDITALTJD
      End Get
      Set(ByVal value As Integer)
          M_CODITEMPROCESSOEDITALTJD = value
          If Me.iStatus = MConfig.enumDBStatus.NoChange Then Me.iStatus = MConfig.enumDBStatus.Edit
      End Set
      End Property

      Public Property CODPENALIDADEATLETA() As Integer
      Get
          Return M_CODPENALIDADEATLETA
      End Get
      Set(ByVal value As Integer)
          M_CODPENALIDADEATLETA = value
          If Me.iStatus = MConfig.enumDBStatus.NoChange Then Me.iStatus = MConfig.enumDBStatus.Edit
      End Set
      End Property

      Public Property DSCREU() As String
      Get
          Return M_DSCREU
      End Get
      Set(ByVal value As String)
          M_DSCREU = value
          If Me.iStatus = MConfig.enumDBStatus.NoChange Then Me.iStatus = MConfig.enumDBStatus.Edit
      End Set
      End Property

      Public Property CODATLETA() As Integer
      Get
          Return M_CODATLETA
      End Get
      Set(ByVal value As Integer)
          M_CODATLETA = value
          If Me.iStatus = MConfig.enumDBStatus.NoChange Then Me.iStatus = MConfig.enumDBStatus.Edit
      End Set
      End Property

	  Public Property CODPROFISSIONALFILIADO() As Integer
	  Get
			Return M_CODPROFISSIONALFILIADO
		End Get
	  Set(ByVal value As Integer)
			M_CODPROFISSIONALFILIADO = value
			If Me.iStatus = MConfig.enumDBStatus.NoChange Then Me.iStatus = MConfig.enumDBStatus.Edit
		End Set
	  End Property

      Public Property CODOFICIAL() As Integer
      Get
          Return M_CODOFICIAL
      End Get
      Set(ByVal value As Integer)
          M_CODOFICIAL = value
          If Me.iStatus = MConfig.enumDBStatus.NoChange Then Me.iStatus = MConfig.enumDBStatus.Edit
      End Set
      End Property

      Public Property CODFILIADO() As Integer
      Get
          Return M_CODFILIADO
      End Get
      Set(ByVal value As Integer)
          M_CODFILIADO = value
          If Me.iStatus = MConfig.enumDBStatus.NoChange Then Me.iStatus = MConfig.enumDBStatus.Edit
      End Set
      End Property

      Public Property DSCPUNICAO() As String
      Get
          Return M_DSCPUNICAO
      End Get
      Set(ByVal value As String)
          M_DSCPUNICAO = value
          If Me.iStatus = MConfig.enumDBStatus.NoChange Then Me.iStatus = MConfig.enumDBStatus.Edit
      End Set
      End Property

      Public Property INDABSOLVIDO() As Boolean
      Get
          Return M_INDABSOLVIDO
      End Get
      Set(ByVal value As Boolean)
          M_INDABSOLVIDO = value
          If Me.iStatus = MConfig.enumDBStatus.NoChange Then Me.iStatus = MConfig.enumDBStatus.Edit
      End Set
      End Property

      Public Property INDCUMPRIDA() As Boolean
      Get
          Return M_INDCUMPRIDA
      End Get
      Set(ByVal value As Boolean)
          M_INDCUMPRIDA = value
          If Me.iStatus = MConfig.enumDBStatus.NoChange Then Me.iStatus = MConfig.enumDBStatus.Edit
      End Set
      End Property

      Public Property INDVIGOR() As Boolean
      Get
          Return M_INDVIGOR
      End Get
      Set(ByVal value As Boolean)
          M_INDVIGOR = value
          If Me.iStatus = MConfig.enumDBStatus.NoChange Then Me.iStatus = MConfig.enumDBStatus.Edit
      End Set
      End Property

      Public Property INDMULTA() As Boolean
      Get
          Return M_INDMULTA
      End Get
      Set(ByVal value As Boolean)
          M_INDMULTA = value
          If Me.iStatus = MConfig.enumDBStatus.NoChange Then Me.iStatus = MConfig.enumDBStatus.Edit
      End Set
      End Property

      Public Property INDMULTAPAGA() As Boolean
      Get
          Return M_INDMULTAPAGA
      End Get
      Set(ByVal value As Boolean)
          M_INDMULTAPAGA = value
          If Me.iStatus = MConfig.enumDBStatus.NoChange Then Me.iStatus = MConfig.enumDBStatus.Edit
      End Set
      End Property

      Public Property QTDJOGO() As Integer
      Get
          Return M_QTDJOGO
      End Get
      Set(ByVal value As Integer)
          M_QTDJOGO = value
          If Me.iStatus = MConfig.enumDBStatus.NoChange Then Me.iStatus = MConfig.enumDBStatus.Edit
      End Set
      End Property

      Public Property QTDJOGOEXIBICAO() As Integer
      Get
          Return M_QTDJOGOEXIBICAO
      End Get
      Set(ByVal value As Integer)
          M_QTDJOGOEXIBICAO = value
          If Me.iStatus = MConfig.enumDBStatus.NoChange Then Me.iStatus = MConfig.enumDBStatus.Edit
      End Set
      End Property

      Public Property QTDDIA() As Integer
      Get
          Return M_QTDDIA
      End Get
      Set(ByVal value As Integer)
          M_QTDDIA = value
          If Me.iStatus = MConfig.enumDBStatus.NoChange Then Me.iStatus = MConfig.enumDBStatus.Edit
      End Set
      End Property

      Public Property QTDPONTO() As Integer
      Get
          Return M_QTDPONTO
      End Get
      Set(ByVal value As Integer)
          M_QTDPONTO = value
          If Me.iStatus = MConfig.enumDBStatus.NoChange Then Me.iStatus = MConfig.enumDBStatus.Edit
      End Set
      End Property

      Public Property CODFASECOMPETICAO() As Integer
      Get
          Return M_CODFASECOMPETICAO
      End Get
      Set(ByVal value As Integer)
          M_CODFASECOMPETICAO = value
          If Me.iStatus = MConfig.enumDBStatus.NoChange Then Me.iStatus = MConfig.enumDBStatus.Edit
      End Set
      End Property

	  Public Property DATCTRINCLUSAO() As Date
	  Get
			Return M_DATCTRINCLUSAO
		End Get
	  Set(ByVal value As Date)
			M_DATCTRINCLUSAO = value
			If Me.iStatus = MConfig.enumDBStatus.NoChange Then Me.iStatus = MConfig.enumDBStatus.Edit
		End Set
	  End Property

	  Public Property NOMCTRACESSO() As String
	  Get
			Return M_NOMCTRACESSO
		End Get
	  Set(ByVal value As String)
			M_NOMCTRACESSO = value
			If Me.iStatus = MConfig.enumDBStatus.NoChange Then Me.iStatus = MConfig.enumDBStatus.Edit
		End Set
	  End Property

	  Public Property NOMCTRPROCESSO() As String
	  Get
			Return M_NOMCTRPROCESSO
		End Get
	  Set(ByVal value As String)
			M_NOMCTRPROCESSO = value
			If Me.iStatus = MConfig.enumDBStatus.NoChange Then Me.iStatus = MConfig.enumDBStatus.Edit
		End Set
	  End Property

#End Region

#Region " Class Functions "
	  ''' <summary>
	  ''' Resets all columns to zero, an empty string or False and the date to its default, then
	  ''' marks the record Add; AtualizaCampos calls this before loading each row.
	  ''' </summary>
	  Public Sub LimpaVar()
	   	 M_CODPUNICAO = 0	
    		M_CODTIPOPUNICAO = 0
    		M_CODJOGO = 0
    		M_CODITEMPROCESSOEDITALTJD = 0
    		M_CODPENALIDADEATLETA = 0
    		M_DSCREU = String.Empty
    		M_CODATLETA = 0
    	 M_CODPROFISSIONALFILIADO = 0	
    		M_CODOFICIAL = 0
    		M_CODFILIADO = 0
    		M_DSCPUNICAO = String.Empty
    		M_INDABSOLVIDO = False
    		M_INDCUMPRIDA = False
    		M_INDVIGOR = False
    		M_INDMULTA = False
    		M_INDMULTAPAGA = False
    		M_QTDJOGO = 0
    		M_QTDJOGOEXIBICAO = 0
    		M_QTDDIA = 0
    		M_QTDPONTO = 0
    		M_CODFASECOMPETICAO = 0
    	 M_DATCTRINCLUSAO = Nothing	
    	 M_NOMCTRACESSO = String.Empty	
    	 M_NOMCTRPROCESSO = String.Empty	
		  iStatus = MConfig.enumDBStatus.Add
	  End Sub
	
	  ''' <summary>
	  ''' Marks the record for a DELETE on the next Submit, which sends only its key.
	  ''' </summary>
	  Public Sub DeleteRecord()
			Me.iStatus = MConfig.enumDBStatus.Delete
		End Sub
#End Region

	End Class
