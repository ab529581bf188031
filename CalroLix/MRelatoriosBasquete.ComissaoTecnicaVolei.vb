' Builds a five-row volleyball technical staff table for the game in __Parametros.CodJogo, with
' one row per technical function. The functions come only from team A's staff assignments. For
' each function, the first matching professional of team A and of team B is name-cased and
' abbreviated to 15 characters. Function names are then swapped for short labels, and blank rows
' pad the table to five.
Imports GALRANIA.Dados

Partial Public Module MRelatoriosBasquete

#Region "Comissao Tecnica Volei"

	Function montaComissaoTecnicaVolei()
		Dim Tabela As DataTable = CType(createTableComissaoVolei(), DataTable)
		Dim novaLinha As DataRow
		Dim Escalacao As New csEscalacaoprofissional
		Dim Prof As New csProfissionalfiliado
		Dim Funcao As New csFuncaotecnica
		Dim QuadraA As New csTime
		Dim QuadraB As New csTime
		Dim Jogo As New csJogo
		Dim Contador = 0
		Jogo.GetDetail(__Parametros.CodJogo)
		QuadraA.GetDetail(Jogo.CODEQUIPEA)
		QuadraB.GetDetail(Jogo.CODEQUIPEB)
		Dim ListaEP = Escalacao.GetDetail(String.Empty)
		Dim ListaFT = Funcao.GetDetail(String.Empty)
		' Distinct collapses a function held by several team A professionals into one row, and
		' functions used only by team B never appear.
		Dim funcoes = From b In (ListaEP.Join(ListaFT, Function(EP) EP.CODFUNCAOTECNICA, Function(FT) FT.PKCODFUNCAOTECNICA, Function(EP, FT) New With {EP, FT})) Where b.EP.CODTIME = QuadraA.PKCODTIME Select b.FT.PKCODFUNCAOTECNICA, b.FT.NOMFUNCAOTECNICA Distinct
		For Each f In funcoes
			' Caps the output at five functions, and Contador numbers the rows 1 to 5 through
			' NrIndex.
			If Contador = 5 Then Exit For
			Contador += 1
			novaLinha = Tabela.NewRow
			novaLinha.Item("NrIndex") = Contador
			novaLinha.Item("SglFuncao") = f.NOMFUNCAOTECNICA
			Dim SQLCMDA = From b In (Escalacao.GetDetail(String.Empty).Join(Prof.GetDetail(String.Empty), Function(EP) EP.CODPROFISSIONALFILIADO, Function(PF) PF.PKCODPROFISSIONALFILIADO, Function(EP, PF) New With {EP, PF})) Where b.EP.CODPROFISSIONALFILIADO = b.PF.PKCODPROFISSIONALFILIADO And b.EP.CODTIME = QuadraA.PKCODTIME And b.EP.CODFUNCAOTECNICA = f.PKCODFUNCAOTECNICA Select b.PF.NOMPROFISSIONALFILIADO, b.PF.PKCODPROFISSIONALFILIADO
			Dim SQLCMDB = From b In (Escalacao.GetDetail(String.Empty).Join(Prof.GetDetail(String.Empty), Function(EP) EP.CODPROFISSIONALFILIADO, Function(PF) PF.PKCODPROFISSIONALFILIADO, Function(EP, PF) New With {EP, PF})) Where b.EP.CODPROFISSIONALFILIADO = b.PF.PKCODPROFISSIONALFILIADO And b.EP.CODTIME = QuadraB.PKCODTIME And b.EP.CODFUNCAOTECNICA = f.PKCODFUNCAOTECNICA Select b.PF.NOMPROFISSIONALFILIADO, b.PF.PKCODPROFISSIONALFILIADO
			' When no one on a team holds the function, that team's column is left unassigned
			' rather than set to an empty string.
			If SQLCMDA.Count > 0 Then novaLinha.Item("NmProfissionalA") = AbreviaNome(RetornaStringPrimeiraUpper(SQLCMDA(0).NOMPROFISSIONALFILIADO), 15)
			If SQLCMDB.Count > 0 Then novaLinha.Item("NmProfissionalB") = AbreviaNome(RetornaStringPrimeiraUpper(SQLCMDB(0).NOMPROFISSIONALFILIADO), 15)
			Tabela.Rows.Add(novaLinha)
		Next
		Dim Cargo As String
		For Each row In Tabela.Rows
			' Accents are stripped and case is raised before matching, so "Técnico" maps to "T".
			' Unmatched names keep their text, and both masseur and doctor become "M".
			Cargo = RetiraAcentuacao(row("SglFuncao").ToString.ToUpper).Trim
			Select Case Cargo
				Case "TECNICO" : row("SglFuncao") = "T"
				Case "ASSISTENTE TECNICO" : row("SglFuncao") = "AT 1"
				Case "ASSISTENTE TECNICO 2" : row("SglFuncao") = "AT 2"
				Case "PREPARADOR FISICO" : row("SglFuncao") = "PF"
				Case "MASSAGISTA" : row("SglFuncao") = "M"
				Case "MEDICO" : row("SglFuncao") = "M"
			End Select
			Cargo = String.Empty
		Next

		If Tabela.Rows.Count < 5 Then
			' Padding continues from Contador, so with three functions the blank rows get NrIndex
			' 4 and 5.
			For i As Integer = Tabela.Rows.Count To 4 Step +1
				Contador += 1
				novaLinha = Tabela.NewRow
				novaLinha.Item("NmProfissionalA") = ""
				novaLinha.Item("SglFuncao") = ""
				novaLinha.Item("NmProfissionalB") = ""
				novaLinha.Item("NrIndex") = Contador
				Tabela.Rows.Add(novaLinha)
			Next
		End If
		Return Tabela
	End Function

#End Region


End Module
