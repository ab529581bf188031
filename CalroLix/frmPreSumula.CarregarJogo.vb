' Fills the form's two athlete grids for the current game. It reads the game's competition to get
' its gender flag. It then lists the athletes already in this team's game lineup in
' dgvJogadoresJogam and collects their codes. Those codes become a "not in" filter string,
' optionally narrowed by the typed name, used to fetch the other athletes of the team's affiliate
' for dgvJogadoresNaoJogam. Any error is rethrown as a new exception built by TrataErro.
Partial Public Class frmPreSumula
  Inherits System.Windows.Forms.Form

  Public Sub CarregarJogo()
    Try
      Dim SqlCommand As New GALRANIA.Dados.csEscalacaojogo
      Dim comp As New GALRANIA.Dados.csCompeticao
      Dim atl As New GALRANIA.Dados.csAtleta
      Dim jogo As New GALRANIA.Dados.csJogo
      Dim row As DataRow, tab As New DataTable, dt As New DataTable
      Dim masc As Boolean = True, cod As String, qdade As Integer
      Dim tm As String

      tab.Columns.Add("cod_atleta", Type.GetType("System.Int32"))
      tab.Columns.Add("atleta", Type.GetType("System.String"))
      tab.Columns.Add("cod", Type.GetType("System.Int32"))
      tab.Columns.Add("Idade", Type.GetType("System.Int32"))

      ' The game is found by __Parametros.CodJogo through an in-memory join of every game with
      ' every competition, and only the first match's gender flag is used.
      Dim result = From b In (From JO In jogo.GetDetail(String.Empty) Join CO In comp.GetDetail(String.Empty) On JO.CODCOMPETICAO Equals CO.PKCODCOMPETICAO Select New With {.JO = JO, .CO = CO}) Where b.JO.PKCODJOGO = __Parametros.CodJogo Select b.CO.INDMASCULINO, b.CO.CODCATEGORIACOMPETICAO

      ' If no game matches, masc keeps its default of True, so male athletes are listed.
      If result.Count > 0 Then masc = result(0).INDMASCULINO
      cod = String.Empty : qdade = 0

      ' Only this team's entries count. Age is a difference of calendar years,
      ' so someone born in December 2000 shows as 24 throughout 2024. Sorted by name, then oldest
      ' first.
      Dim rst = (From b In (From EJ In SqlCommand.GetDetail(String.Empty) Join AT In atl.GetDetail(String.Empty) On EJ.CODATLETA Equals AT.PKCODATLETA Select New With {.EJ = EJ, .AT = AT}) Where b.EJ.CODTIME = codigo Select b.AT.PKCODATLETA, b.AT.NOMATLETA, b.EJ.PKCODESCALACAOJOGO, idade = Year(Date.Now) - Year(b.AT.DATNASCIMENTO)).OrderBy(Function(b) b.NOMATLETA).ThenByDescending(Function(b) b.idade)
      For Each lin In rst
        row = tab.NewRow
        row("cod_atleta") = lin.PKCODATLETA
        row("atleta") = lin.NOMATLETA
        row("cod") = lin.PKCODESCALACAOJOGO
        row("Idade") = lin.idade
        tab.Rows.Add(row)
        ' Builds a comma-separated code list, so athletes 12 then 7 give "12, 7", while qdade
        ' counts them.
        cod &= IIf(cod = String.Empty, lin.PKCODATLETA, ", " & lin.PKCODATLETA)
        qdade += 1
      Next

      Me.dgvJogadoresJogam.DataSource = tab

      ' The lineup and athlete objects are reset before atl is queried again with the filter
      ' string below.
      SqlCommand.LimpaVar() : atl.LimpaVar()
      Dim clas As New GALRANIA.Dados.csTime
      ' With an empty lineup the filter becomes "cod_atleta not in(0)", which keeps the list
      ' inside the parentheses non-empty.
      If cod = String.Empty Then cod = 0
      ' The chkSCJ filter needs at least four characters in the name box, counted before
      ' trimming. Otherwise it is switched off.
      If Me.chkSCJ.Checked And Me.txtNomAtleta.Text.Length < 4 Then Me.chkSCJ.Checked = False

      dt.Columns.Add("Nome", Type.GetType("System.String"))
      dt.Columns.Add("numero", Type.GetType("System.Int32"))
      dt.Columns.Add("Cod", Type.GetType("System.Int32"))
      dt.Columns.Add("Time", Type.GetType("System.String"))
      dt.Columns.Add("Idade", Type.GetType("System.Int32"))

      tm = String.Empty
      ' The filter goes to atl.GetDetail as text. A lineup of "12, 7" and the name "Ana" give
      ' "cod_atleta not in(12, 7)and nom_atleta like '%Ana%'".
      tm = "cod_atleta not in(" & cod & ")"
      ' Single quotes in the name are doubled so the typed text stays inside the quoted like
      ' pattern.
      If Me.txtNomAtleta.Text.Trim <> String.Empty Then tm = tm & "and nom_atleta like '%" & Replace(Me.txtNomAtleta.Text.Trim, "'", "''") & "%'"

      If Not Me.chkSCJ.Checked Then
        ' Only athletes of this team's affiliate and of the competition's gender are listed.
        If __Parametros.CodModalidade = 5 Then
          ' Athletes join teams on CODFILIADO and only rows for team codigo are kept, so each
          ' listed athlete carries that team's name in the Time column.
          Dim res = From b In (From AT In atl.GetDetail(tm) Join TI In clas.GetDetail(String.Empty) On AT.CODFILIADO Equals TI.CODFILIADO Select New With {.AT = AT, .TI = TI}) Where b.AT.INDMASCULINOFEMININO = masc And b.TI.PKCODTIME = codigo
          Dim rstatletas = From b In res Select b.AT.NOMATLETA, b.AT.NUMCAMISA, b.AT.PKCODATLETA, b.TI.NOMTIME, idade = Year(Date.Now) - Year(b.AT.DATNASCIMENTO)
          ' The order is by name, then oldest first by the same calendar-year age used for the
          ' lineup grid.
          Dim x = (From b In rstatletas).OrderBy(Function(b) b.NOMATLETA).ThenByDescending(Function(b) b.idade)

          For Each lin In x
            row = dt.NewRow
            row("Nome") = lin.NOMATLETA
            row("numero") = lin.NUMCAMISA
            row("Cod") = lin.PKCODATLETA
            row("Time") = lin.NOMTIME
            row("Idade") = lin.idade
            dt.Rows.Add(row)
          Next
        Else
          Dim res = From b In (From AT In atl.GetDetail(tm) Join TI In clas.GetDetail(String.Empty) On AT.CODFILIADO Equals TI.CODFILIADO Select New With {.AT = AT, .TI = TI}) Where b.AT.INDMASCULINOFEMININO = masc And b.TI.PKCODTIME = codigo
          Dim rstatletas = From b In res Select b.AT.NOMATLETA, b.AT.NUMCAMISA, b.AT.PKCODATLETA, b.TI.NOMTIME, idade = Year(Date.Now) - Year(b.AT.DATNASCIMENTO)
          Dim x = (From b In rstatletas).OrderBy(Function(b) b.NOMATLETA).ThenByDescending(Function(b) b.idade)

          For Each lin In x
            row = dt.NewRow
            row("Nome") = lin.NOMATLETA
            row("numero") = lin.NUMCAMISA
            row("Cod") = lin.PKCODATLETA
            row("Time") = lin.NOMTIME
            row("Idade") = lin.idade
            dt.Rows.Add(row)
          Next
        End If
      Else
        ' The athlete table has no IND_AGREGADO column, so the same gender filter applies.
        Dim res = From b In (From AT In atl.GetDetail(tm) Join TI In clas.GetDetail(String.Empty) On AT.CODFILIADO Equals TI.CODFILIADO Select New With {.AT = AT, .TI = TI}) Where b.AT.INDMASCULINOFEMININO = masc And b.TI.PKCODTIME = codigo
        Dim rstatletas = From b In res Select b.AT.NOMATLETA, b.AT.NUMCAMISA, b.AT.PKCODATLETA, b.TI.NOMTIME, idade = Year(Date.Now) - Year(b.AT.DATNASCIMENTO)
        Dim x = (From b In rstatletas).OrderBy(Function(b) b.NOMATLETA).ThenByDescending(Function(b) b.idade)

        For Each lin In x
          row = dt.NewRow
          row("Nome") = lin.NOMATLETA
          row("numero") = lin.NUMCAMISA
          row("Cod") = lin.PKCODATLETA
          row("Time") = lin.NOMTIME
          row("Idade") = lin.idade
          dt.Rows.Add(row)
        Next
      End If
      ' The second grid is bound only after every row has been added to dt.
      Me.dgvJogadoresNaoJogam.DataSource = dt

    Catch ex As Exception
      ' The message gets the method name and the Erl value appended before TrataErro sees it. The
      ' thrown exception is built from the message text alone, so the stack trace of ex is not
      ' carried over.
      Throw New System.Exception(GALRANIA.Tools.Properties.TrataErro(New System.Exception(ex.Message & " - CarregarJogo - linha: " & Erl)))
    End Try
  End Sub

End Class
