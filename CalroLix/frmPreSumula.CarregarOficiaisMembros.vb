' Fills the grids of the pre-match sheet for the game in __Parametros.CodJogo: officials assigned
' to the game and those still free, the players of the form's codigo team with shirt numbers and
' starter flags, and the team's staff who are assigned and those still free. Each routine loads
' whole tables through the GALRANIA.Dados objects, then joins and filters them in memory with
' LINQ. It builds a DataTable row by row and binds it to a DataGridView. For the assigned and free
' pairs, the codes of the assigned rows are joined into a comma-separated string and sent back as
' a "not in" filter, which returns the other set. Any error is wrapped through TrataErro together
' with the routine name.
Imports System.Data.OleDb
Imports CalroLix.CB.Tools
Imports CalroLix.CB.Tools.Impressao
Imports CalroLix.CB.Tools.Mail
Imports GALRANIA.Tools.Properties
Imports Microsoft.Reporting.WinForms

Partial Public Class frmPreSumula
    Inherits System.Windows.Forms.Form

#Region " Carregar Causas "

    ''' <summary>
    ''' Fills two grids: the officials on this game's arbitration schedules, sorted by function
    ''' code, and every other official, sorted by name. The second list depends on the codes
    ''' gathered while the first one is built, so the two loops must stay in this order.
    ''' </summary>
    Private Sub CarregarOficiais()
        Dim Lista As String = String.Empty
        Dim Lista1 As Integer = 0
        Dim rowdgv As DataRow
        Try
            Dim objOficial As New GALRANIA.Dados.csOficial
            Dim objEscalaoficial As New GALRANIA.Dados.csEscalaoficial
            Dim objFuncaooficial As New GALRANIA.Dados.csFuncaooficial
            Dim objEscalaarbitragem As New GALRANIA.Dados.csEscalaArbitragem
            Dim dtb As New DataTable
            Dim dtg As New DataTable

            dtg.Columns.Add("nome", Type.GetType("System.String"))
            dtg.Columns.Add("codfuncao", Type.GetType("System.Int32"))
            dtg.Columns.Add("funcao", Type.GetType("System.String"))
            dtg.Columns.Add("codoficial", Type.GetType("System.Int32"))
            dtg.Columns.Add("cod", Type.GetType("System.Int32"))
            dtg.Columns.Add("codescalaarbitragem", Type.GetType("System.Int32"))

            Dim ListaEscalaOficial = objEscalaoficial.GetDetail(String.Empty)
            Dim ListaOficial = objOficial.GetDetail(String.Empty)

            ' Both joins are inner joins. A schedule entry whose official or arbitration record is
            ' missing is dropped without notice, and the filter on the game is applied only after
            ' the second join.
            Dim ListaEOOF = From EO In ListaEscalaOficial
                            Join OFI In ListaOficial
                                On EO.CODOFICIAL Equals OFI.PKCODOFICIAL
                            Select New With {.EO = EO, .OFI = OFI}

            Dim ListaEScalaArbitragem = objEscalaarbitragem.GetDetail(String.Empty)

            Dim ListaEAEOOF = From b In ListaEOOF
                              Join EA In ListaEScalaArbitragem
                                  On b.EO.CODESCALAARBITRAGEM Equals EA.PKCODESCALAARBITRAGEM
                              Where EA.CODJOGO = __Parametros.CodJogo
                              Select b.OFI.NOMOFICIAL, _
                                  b.OFI.PKCODOFICIAL, _
                                  b.EO.PKCODESCALAOFICIAL, _
                                  EA.PKCODESCALAARBITRAGEM, _
                                  b.EO.CODFUNCAOOFICIAL

            Dim ListaOrd = From b In ListaEAEOOF
                           Order By b.CODFUNCAOOFICIAL

            For Each b In ListaOrd

                ' GetDetail fills the object's own fields, and NOMFUNCAOOFICIAL is read from them
                ' below. LimpaVar at the end of the loop clears them before the next official.
                objFuncaooficial.GetDetail(b.CODFUNCAOOFICIAL)

                rowdgv = dtg.NewRow()

                rowdgv.Item("nome") = b.NOMOFICIAL
                rowdgv.Item("codfuncao") = b.CODFUNCAOOFICIAL
                rowdgv.Item("funcao") = objFuncaooficial.NOMFUNCAOOFICIAL
                rowdgv.Item("codoficial") = b.PKCODOFICIAL
                rowdgv.Item("cod") = b.PKCODESCALAOFICIAL
                rowdgv.Item("codescalaarbitragem") = b.PKCODESCALAARBITRAGEM

                dtg.Rows.Add(rowdgv)
                ' Builds the exclusion list, for example codes 5 then 9 give "5, 9". An official
                ' who holds two functions appears twice, which does not change the result of a
                ' "not in" filter.
                Lista = Lista & IIf(Lista = String.Empty, b.PKCODOFICIAL, ", " & b.PKCODOFICIAL)
                Lista1 = Lista1 + 1
                objFuncaooficial.LimpaVar()
            Next
            ' An empty list would produce "not in ()", so 0 is put in its place to keep the filter
            ' valid when no official is assigned.
            If Lista = String.Empty Then
                Lista = 0
            End If
            objOficial.LimpaVar()
            objEscalaoficial.LimpaVar()
            ' Returns the complement of the assigned set, which is then sorted by name for the
            ' grid of unassigned officials.
            Dim ListaOficial1 = objOficial.GetDetail("cod_oficial not in (" & Lista & ")")

            Dim odtR = From OFI In ListaOficial1
                       Select OFI.PKCODOFICIAL, OFI.NOMOFICIAL
                       Order By NOMOFICIAL

            dtb.Columns.Add("cod", Type.GetType("System.Int32"))
            dtb.Columns.Add("nome", Type.GetType("System.String"))

            For Each b In odtR
                rowdgv = dtb.NewRow()
                rowdgv.Item("cod") = b.PKCODOFICIAL
                rowdgv.Item("nome") = b.NOMOFICIAL
                dtb.Rows.Add(rowdgv)
            Next
            ' Both tables are bound only after they are fully built, so a failure partway through
            ' leaves the grids unchanged.
            dgvOficiaisRelacionados.DataSource = dtg
            dgvOficiaisNaoRelacionados.DataSource = dtb
        Catch ex As Exception
            Throw New Exception(TrataErro(New Exception(ex.Message & " - CarregarOficiais - linha: " & Erl)))
        End Try
    End Sub

    ''' <summary>
    ''' Lists the players of team codigo in this game, sorted by shirt number, and counts the rows
    ''' flagged as starters. The count is compared with the sport's maximum number of starters.
    ''' </summary>
    Private Sub CarregarNumeroCamisa()
        Try
            Dim rowdgv As DataRow
            Dim dtb As New DataTable
            Dim objModalidadeesportiva As New GALRANIA.Dados.csModalidadeesportiva
            Dim objEscalacaoJogo As New GALRANIA.Dados.csEscalacaojogo
            Dim objAtleta As New GALRANIA.Dados.csAtleta
            Dim Titulares As Integer = 0

            ' Loads the sport's settings so that QTDMAXTITULARES can be read at the check below.
            objModalidadeesportiva.GetDetail(__Parametros.CodModalidade)

            dtb.Columns.Add("cod", Type.GetType("System.Int32"))
            dtb.Columns.Add("nome", Type.GetType("System.String"))
            dtb.Columns.Add("ind_titular", Type.GetType("System.Boolean"))
            dtb.Columns.Add("numero", Type.GetType("System.Int32"))
            dtb.Columns.Add("ind_capitao", Type.GetType("System.Boolean"))
            dtb.Columns.Add("ind_libero", Type.GetType("System.Boolean"))

            Dim ListaEscalacaoJogo = objEscalacaoJogo.GetDetail(String.Empty)
            Dim ListaAtleta = objAtleta.GetDetail(String.Empty)

            ' The join on athlete code drops any lineup row that has no athlete record. The game
            ' and team filter runs after the join.
            Dim ListaJA = From EJ In ListaEscalacaoJogo
                          Join AT In ListaAtleta
                              On EJ.CODATLETA Equals AT.PKCODATLETA
                          Where EJ.CODJOGO = __Parametros.CodJogo And EJ.CODTIME = codigo
                          Select AT.PKCODATLETA, _
                              AT.NOMATLETA, _
                              EJ.INDTITULAR, _
                              EJ.NUMCAMISA, _
                              EJ.INDCAPITAO, _
                              EJ.INDLIBERO

            Dim ListaJOrd = From b In ListaJA
                            Order By b.NUMCAMISA
            For Each vrTitulares In ListaJOrd
                rowdgv = dtb.NewRow()
                rowdgv.Item("cod") = vrTitulares.PKCODATLETA
                rowdgv.Item("nome") = vrTitulares.NOMATLETA
                rowdgv.Item("ind_titular") = vrTitulares.INDTITULAR
                If vrTitulares.INDTITULAR Then Titulares = Titulares + 1
                rowdgv.Item("numero") = vrTitulares.NUMCAMISA
                rowdgv.Item("ind_capitao") = vrTitulares.INDCAPITAO
                rowdgv.Item("ind_libero") = vrTitulares.INDLIBERO
                dtb.Rows.Add(rowdgv)
            Next
            lblTitulares.Text = "Titulares: " & Titulares
            ' Green only on an exact match. With a maximum of 6, six starters show green, while
            ' five or seven show red.
            If Titulares = objModalidadeesportiva.QTDMAXTITULARES Then
                lblTitulares.ForeColor = Color.LightGreen
            Else
                lblTitulares.ForeColor = Color.Red
            End If
            dgvJogadoresCamisaTitular.DataSource = dtb
        Catch ex As Exception
            Throw New Exception(TrataErro(New Exception(ex.Message & " - CarregarNumeroCamisa - linha: " & Erl)))
        End Try
    End Sub

    ''' <summary>
    ''' Fills the grid of staff assigned to team codigo in this game, sorted by name, and the grid
    ''' of revalidated professionals of the same team who are not yet assigned.
    ''' </summary>
    Public Sub CarregarMembros()
        Dim Lista As String = String.Empty
        Dim Lista1 As Integer = 0
        Dim rowdgv As DataRow
        Try
            Dim objEscalacaoProfissional As New GALRANIA.Dados.csEscalacaoprofissional
            Dim objProfissional As New GALRANIA.Dados.csProfissionalfiliado
            Dim objFuncaotecnica As New GALRANIA.Dados.csFuncaotecnica
            Dim objFiliacao As New GALRANIA.Dados.csTime
            Dim dtb As New DataTable
            Dim dtg As New DataTable

            ' The sort order of this query does not matter, because only the professional codes
            ' are kept and the names are fetched again below, sorted by name.
            Dim ListaEscalacaoProfissional1 = objEscalacaoProfissional.GetDetail("cod_jogo = " & __Parametros.CodJogo & " and cod_time = " & codigo & " order by cod_funcao_tecnica")

            Dim ListaEscalados As String
            ' Gives, for example, "12,40". An empty string is replaced with 0 just below, so that
            ' "in ()" is never sent.
            For Each b In ListaEscalacaoProfissional1
                ListaEscalados = ListaEscalados & IIf(ListaEscalados = String.Empty, String.Empty, ",") & b.CODPROFISSIONALFILIADO
            Next
            If ListaEscalados = String.Empty Then
                ListaEscalados = 0
            End If
            Dim ListaProfissional = objProfissional.GetDetail("cod_profissional_filiado in (" & ListaEscalados & ") order by nom_profissional_filiado")

            dtg.Columns.Add("nome", Type.GetType("System.String"))
            dtg.Columns.Add("funcao", Type.GetType("System.String"))
            dtg.Columns.Add("cod", Type.GetType("System.Int32"))
            dtg.Columns.Add("codigofiliado", Type.GetType("System.Int32"))

            Dim ListaEscalacaoProfissional As List(Of GALRANIA.Dados.csEscalacaoprofissionalFields)
            For Each b In ListaProfissional
                ' The query filters on the game only, not the team, and takes the first row, which
                ' is the one with the lowest function code. Item(0) always exists, because this
                ' professional was found through a row for this same game.
                ListaEscalacaoProfissional = objEscalacaoProfissional.GetDetail("cod_jogo = " & __Parametros.CodJogo & " and cod_profissional_filiado = " & b.PKCODPROFISSIONALFILIADO & " order by cod_funcao_tecnica")
                objFuncaotecnica.GetDetail(ListaEscalacaoProfissional.Item(0).CODFUNCAOTECNICA)
                rowdgv = dtg.NewRow()
                rowdgv.Item("nome") = b.NOMPROFISSIONALFILIADO
                ' A function code of 0 shows a blank function. GetDetail is still called for it
                ' above.
                rowdgv.Item("funcao") = IIf(ListaEscalacaoProfissional.Item(0).CODFUNCAOTECNICA <> 0, objFuncaotecnica.NOMFUNCAOTECNICA, "")
                rowdgv.Item("cod") = ListaEscalacaoProfissional.Item(0).PKCODESCALACAOPROFISSIONAL
                rowdgv.Item("codigofiliado") = b.PKCODPROFISSIONALFILIADO
                dtg.Rows.Add(rowdgv)
                ' The assigned codes, joined with ", ", become the "not in" filter for the free
                ' list below. An empty list falls back to 0 in the same way as the officials list.
                Lista = Lista & IIf(Lista = String.Empty, b.PKCODPROFISSIONALFILIADO, ", " & b.PKCODPROFISSIONALFILIADO)
                Lista1 = Lista1 + 1
                objEscalacaoProfissional.LimpaVar()
            Next
            If Lista = String.Empty Then
                Lista = 0
            End If
            objProfissional.LimpaVar()
            Dim ListaProfissional1 = objProfissional.GetDetail("cod_profissional_filiado not in (" & Lista & ")")
            Dim ListaFiliacao = objFiliacao.GetDetail(String.Empty)

            ' Matches professionals to team records by affiliation code. Only those linked to team
            ' codigo and flagged for revalidation are kept, and the result is then sorted by name.
            Dim ListaAPJOFI = From PF In ListaProfissional1
                              Join TI In ListaFiliacao
                                  On PF.CODFILIADO Equals TI.CODFILIADO
                              Where TI.PKCODTIME = codigo And PF.INDREVALIDACAO = True
                              Select PF.PKCODPROFISSIONALFILIADO, _
                                  PF.NOMPROFISSIONALFILIADO

            Dim ListaAPJOFIOrd = From b In ListaAPJOFI Order By b.NOMPROFISSIONALFILIADO

            dtb.Columns.Add("cod", Type.GetType("System.Int32"))
            dtb.Columns.Add("nome", Type.GetType("System.String"))

            For Each b In ListaAPJOFIOrd
                rowdgv = dtb.NewRow()
                rowdgv.Item("cod") = b.PKCODPROFISSIONALFILIADO
                rowdgv.Item("nome") = b.NOMPROFISSIONALFILIADO
                dtb.Rows.Add(rowdgv)
            Next
            ' Both grids are bound at the end, after both tables are complete.
            dgvMembrosRelacionados.DataSource = dtg
            dgvMembrosNaoRelacionados.DataSource = dtb
        Catch ex As Exception
            Throw New Exception(TrataErro(New Exception(ex.Message & " - CarregarMembros - linha: " & Erl)))
        End Try
    End Sub

#End Region

End Class
