' Dialog form that records a basketball bench foul and hands the choice back to its caller through
' read-only properties. Built with no player code, it fills the team combo with the two teams of
' the current game from MGlobal.__Parametros. It lists that team's non-starting players and
' reloads them whenever the team selection changes. Built with a player code, it locks both combos
' to that one player and their team. Each foul button stores the selected player code, a foul
' letter and a quantity code and closes the form; Cancel stores player 0.
Imports GALRANIA.Dados
Imports GALRANIA.Tools

Public Class frmFaltaBancoBasquete
    ''' <summary>
    ''' Player code held as text; the value "0" means no player was preset, and CInt converts it
    ''' back wherever the mode is tested.
    ''' </summary>
    Dim codAtleta As String = String.Empty
    ''' <summary>
    ''' Optional codJogador picks the mode: 0, the default, lets the user choose team and player,
    ''' while any other value fixes the form on that player.
    ''' </summary>
    Sub New(Optional ByVal codJogador As Integer = 0)
        InitializeComponent()
        codAtleta = codJogador
    End Sub

    Private Sub frmEditarAcao_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            ' In preset mode CarregaTime is skipped because CarregaAtletas itself binds the team
            ' combo to the player's own team.
            If CInt(codAtleta) = 0 Then
                CarregaTime()
            Else
                cmbAtletas.Enabled = False
                cmbEquipes.Enabled = False
            End If
            CarregaAtletas()
        Catch ex As Exception
            MessageBox.Show(GALRANIA.Tools.Properties.TrataErro(New Exception(ex.Message & " - frmEditarAcao_Load - linha: " & Erl())))
        End Try
    End Sub

    ''' <summary>
    ''' Binds cmbEquipes to a cod/nome table holding only the teams whose code equals CodEquipeA or
    ''' CodEquipeB. Errors are wrapped with the method name and rethrown to the Load handler, which
    ''' shows them.
    ''' </summary>
    Private Sub CarregaTime()
        Try
            Dim time As New csTime
            Dim dt As DataTable
            Dim row As DataRow
            Dim colunas As DataColumnCollection

            Dim f = From TI In time.GetDetail(String.Empty)
                Where TI.PKCODTIME = MGlobal.__Parametros.CodEquipeA Or TI.PKCODTIME = MGlobal.__Parametros.CodEquipeB
                Select TI.NOMTIME, TI.PKCODTIME

            dt = New DataTable
            colunas = dt.Columns
            colunas.Add("cod", Type.GetType("System.Int32"))
            colunas.Add("nome", Type.GetType("System.String"))

            For Each item In f
                row = dt.NewRow
                row("cod") = item.PKCODTIME
                row("nome") = item.NOMTIME
                dt.Rows.Add(row)
            Next
            ' Until ValueMember is set, SelectedValue returns the whole DataRowView rather than a
            ' code, which is why the change handler below tests for that text.
            cmbEquipes.DataSource = dt
            cmbEquipes.DisplayMember = "nome"
            cmbEquipes.ValueMember = "cod"

        Catch ex As Exception
            Throw New Exception(GALRANIA.Tools.Properties.TrataErro(New Exception(ex.Message & " - CarregaTime" & " - linha: " & Erl())))
        End Try
    End Sub

    ''' <summary>
    ''' Fills cmbAtletas with cod/nome rows whose label is "shirt number - athlete name", joining
    ''' athletes with lineup rows on the athlete code.
    ''' </summary>
    Private Sub CarregaAtletas()
        Try
            Dim ejAtleta As New csEscalacaojogo
            Dim atleta As New csAtleta
            Dim jogo As New csJogo
            Dim equipe As New csTime
            Dim dt As DataTable
            Dim row As DataRow
            Dim colunas As DataColumnCollection

            jogo.GetDetail(MGlobal.__Parametros.CodJogo)

            dt = New DataTable
            colunas = dt.Columns
            colunas.Add("cod", Type.GetType("System.Int32"))
            colunas.Add("nome", Type.GetType("System.String"))

            ' Free mode lists only non-starters (INDTITULAR False) of the team selected in
            ' cmbEquipes, sorted by shirt number then code. Distinct removes repeated code/label
            ' pairs, so a player with the same shirt in two lineup rows appears once.
            If CInt(codAtleta) = 0 Then
                Dim fAtleta = From ATL In atleta.GetDetail(String.Empty) _
                                Join EJ In ejAtleta.GetDetail(String.Empty) On ATL.PKCODATLETA Equals EJ.CODATLETA _
                                Where EJ.INDTITULAR = False And EJ.CODTIME = cmbEquipes.SelectedValue _
                                Order By EJ.NUMCAMISA, ATL.PKCODATLETA _
                                Select ATL.PKCODATLETA, nome = EJ.NUMCAMISA & " - " & ATL.NOMATLETA

                For Each item In fAtleta.Distinct
                    row = dt.NewRow
                    row("cod") = item.PKCODATLETA
                    row("nome") = item.nome
                    dt.Rows.Add(row)
                Next
                cmbAtletas.Enabled = True
            Else
                ' Preset mode compares codAtleta numerically and uses only the first match, whose
                ' CODTIME then selects the team; the code expects at least one lineup row for the
                ' player and one team with that code.
                Dim fAtleta = From ATL In atleta.GetDetail(String.Empty) _
                                Join EJ In ejAtleta.GetDetail(String.Empty) On ATL.PKCODATLETA Equals EJ.CODATLETA _
                                Where ATL.PKCODATLETA = codAtleta _
                                Select ATL.PKCODATLETA, nome = EJ.NUMCAMISA & " - " & ATL.NOMATLETA, EJ.CODTIME _
                                Distinct

                row = dt.NewRow
                row("cod") = fAtleta(0).PKCODATLETA
                row("nome") = fAtleta(0).nome
                dt.Rows.Add(row)

                Dim dt1 As New DataTable
                Dim row1 As DataRow
                colunas = dt1.Columns
                colunas.Add("cod", Type.GetType("System.Int32"))
                colunas.Add("nome", Type.GetType("System.String"))

                Dim f = From TI In equipe.GetDetail(String.Empty) _
                        Where TI.PKCODTIME = fAtleta(0).CODTIME _
                        Select TI.NOMTIME, TI.PKCODTIME

                row1 = dt1.NewRow
                row1("cod") = f(0).PKCODTIME
                row1("nome") = f(0).NOMTIME
                dt1.Rows.Add(row1)

                ' The disabled team combo is rebound to just that one team so it shows the
                ' player's own team.
                cmbEquipes.DataSource = dt1
                cmbEquipes.DisplayMember = "nome"
                cmbEquipes.ValueMember = "cod"
            End If

            cmbAtletas.DataSource = dt
            cmbAtletas.DisplayMember = "nome"
            cmbAtletas.ValueMember = "cod"
        Catch ex As Exception
            Throw New Exception(GALRANIA.Tools.Properties.TrataErro(New Exception(ex.Message & " - CarregaAtletas" & " - linha: " & Erl())))
        End Try
    End Sub

    Private Sub btnCancelar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancelar.Click
        ' Player code 0 tells the caller nothing was chosen; SglFalta and QtdFalta are not
        ' touched.
        M_CodJogador = 0
        Me.Close()
    End Sub

    Private Sub btnCancelar_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancelar.MouseEnter
        Me.Cursor = Cursors.Hand
    End Sub

    Private Sub btnCancelar_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancelar.MouseLeave
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub btnFaltaBancoB2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFaltaBancoB2.Click
        ' Each foul button follows this pattern: selected player code, a letter for the foul type
        ' (B here) and a quantity code that is a digit or "C", then close.
        M_CodJogador = cmbAtletas.SelectedValue
        M_SglFalta = "B"
        M_QtdFalta = "2"
        Me.Close()
    End Sub
    Private Sub btnFaltaBancoBC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFaltaBancoBC.Click
        M_CodJogador = cmbAtletas.SelectedValue
        M_SglFalta = "B"
        M_QtdFalta = "C"
        Me.Close()
    End Sub
    ''' <summary>
    ''' This handler and the next two store letter D with quantity 2, 1 and C respectively.
    ''' </summary>
    Private Sub btnFaltaTecnicaC2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFaltaDesqualificanteD2.Click 'FALTA DESQUALIFICANTE 2 "
        M_CodJogador = cmbAtletas.SelectedValue
        M_SglFalta = "D"
        M_QtdFalta = "2"
        Me.Close()
    End Sub
    Private Sub btnFaltaDesqualificanteD1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFaltaDesqualificanteD1.Click 'FALTA DESQUALIFICANTE 1 "
        M_CodJogador = cmbAtletas.SelectedValue
        M_SglFalta = "D"
        M_QtdFalta = "1"
        Me.Close()
    End Sub
    Private Sub btnFaltaTecnicaCC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFaltaDesqualificanteDC.Click 'FALTA DESQUALIFICANTE C "
        M_CodJogador = cmbAtletas.SelectedValue
        M_SglFalta = "D"
        M_QtdFalta = "C"
        Me.Close()
    End Sub

    Private Sub cmbEquipes_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbEquipes.SelectedIndexChanged
        Try
            ' Skips the reload while binding is in progress, when SelectedValue is still a
            ' DataRowView and ToString gives its type name instead of a team code.
            If cmbEquipes.SelectedValue.ToString <> "System.Data.DataRowView" Then
                CarregaAtletas()
            End If
        Catch ex As Exception
            MessageBox.Show(GALRANIA.Tools.Properties.TrataErro(New Exception(ex.Message & " - cmbEquipes_SelectedIndexChanged - linha: " & Erl())))
        End Try
    End Sub

    Private Sub btnFaltaF_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFaltaF.Click
        M_CodJogador = cmbAtletas.SelectedValue
        ' F is the only foul stored with an empty quantity.
        M_SglFalta = "F"
        M_QtdFalta = ""
        Me.Close()
    End Sub

    ''' <summary>
    ''' Results the caller reads through the properties below after Close; closing the window any
    ''' other way leaves them at their defaults, 0 and Nothing.
    ''' </summary>
    Dim M_CodJogador As Int32
    Dim M_SglFalta As String
    Dim M_QtdFalta As String

    Public ReadOnly Property CodJogador() As Int32
        Get
            '---- Retorna o código do Jogador
            Return M_CodJogador
        End Get
    End Property
    Public ReadOnly Property SglFalta() As String
        Get
            '---- Retorna a Sigla da Falta
            Return M_SglFalta
        End Get
    End Property
    Public ReadOnly Property QtdFalta() As String
        Get
            '---- Retorna a Quantidade da Falta
            Return M_QtdFalta
        End Get
    End Property
End Class
