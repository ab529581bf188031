Imports DBEsumula
Imports System.Linq

Public Class frmAlteracaoCapitao
    Dim sNom_Equipe As String = String.Empty
    ''' <summary>
    ''' Holds the team code from New as a string; it is compared with CODTIME and concatenated into
    ''' the filter in btnSalvar_Click.
    ''' </summary>
    Dim iCodTime As String = 0
    Dim frmIN As Form
    Public Sub New(ByVal sNom_EquipeInput As String, ByVal iCodEquipe As Integer, ByRef frmInput As Form, Optional ByRef obrigatorio As Boolean = False)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        sNom_Equipe = sNom_EquipeInput
        iCodTime = iCodEquipe
        frmIN = frmInput
        ' Cancelar is also the form's CancelButton, so disabling it makes Escape do nothing as
        ' well.
        If obrigatorio Then
            btnCancelar.Enabled = False
        End If
    End Sub
    Private Sub frmAlteracaoCapitao_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        lblEquipe.Text = sNom_Equipe
        Dim dt As New DataTable
        Dim dr As DataRow
        Dim x As New GALRANIA.Dados.csEscalacaojogo
        Dim l As New GALRANIA.Dados.csAtleta
        '12/05/17 - Nova regra da beach, jogadores podem ser inseridos na súmula depois de iniciada. Os novos jogadores podem se tornar capitão.
        '   a condição abaixo foi colocada para considerar os atletas que já estão em quadra
        '   nas demais modalidades se comporta da mesma forma já que os titulares iniciais são definidos apenas uma vez antes de iniciar o jogo
        '   exceto se deve ser parcimonioso com o INDTITULAR setado de modo correto em todas as inserções de novos jogadores, para se evitar que jogadores no banco sejam considerados em quadra de jogo.
        If __Parametros.CodModalidade = 4 Then
            Dim lstEscalacao = x.GetDetail(String.Empty)
            Dim lstAtleta = l.GetDetail(String.Empty)
            ' Beach adds INDTITULAR so only players on court are offered; the current captain and
            ' liberos are never listed.
            Dim jncap = From EJ In lstEscalacao Join ATL In lstAtleta On EJ.CODATLETA Equals ATL.PKCODATLETA
                      Where EJ.CODJOGO = MGlobal.__Parametros.CodJogo And EJ.CODTIME = iCodTime And
                      Not EJ.INDDESQUALIFICADO And Not EJ.INDDESQUALIFICADOSET And Not EJ.INDCAPITAO And Not EJ.INDLIBERO And EJ.INDTITULAR
                      Order By EJ.NUMCAMISA
                      Select New With {.Nom_Atleta = ATL.NOMATLETA, .Cod_Atleta = EJ.CODATLETA}

            dt.Columns.Add("Nom_Atleta", System.Type.GetType("System.String"))
            dt.Columns.Add("Cod_Atleta", System.Type.GetType("System.Int32"))

            For Each dr_datasource In jncap
                dr = dt.NewRow
                dr("Nom_Atleta") = dr_datasource.Nom_Atleta
                dr("Cod_Atleta") = dr_datasource.Cod_Atleta
                dt.Rows.Add(dr)
            Next
        Else
            Dim lstEscalacao = x.GetDetail(String.Empty)
            Dim lstAtleta = l.GetDetail(String.Empty)
            Dim jncap = From EJ In lstEscalacao Join ATL In lstAtleta On EJ.CODATLETA Equals ATL.PKCODATLETA
                    Where EJ.CODJOGO = MGlobal.__Parametros.CodJogo And EJ.CODTIME = iCodTime And
                    Not EJ.INDDESQUALIFICADO And Not EJ.INDDESQUALIFICADOSET And Not EJ.INDCAPITAO And Not EJ.INDLIBERO
                    Order By EJ.NUMCAMISA
                    Select New With {.Nom_Atleta = ATL.NOMATLETA, .Cod_Atleta = EJ.CODATLETA}

            dt.Columns.Add("Nom_Atleta", System.Type.GetType("System.String"))
            dt.Columns.Add("Cod_Atleta", System.Type.GetType("System.Int32"))

            For Each dr_datasource In jncap
                dr = dt.NewRow
                dr("Nom_Atleta") = dr_datasource.Nom_Atleta
                dr("Cod_Atleta") = dr_datasource.Cod_Atleta
                dt.Rows.Add(dr)
            Next
        End If
        lbCap.DataSource = dt
        lbCap.DisplayMember = "Nom_Atleta"
        lbCap.ValueMember = "Cod_Atleta"

        Dim j = From EJ In x.GetDetail(String.Empty) Join ATL In l.GetDetail(String.Empty) On EJ.CODATLETA Equals ATL.PKCODATLETA _
                Where EJ.CODJOGO = MGlobal.__Parametros.CodJogo And EJ.CODTIME = iCodTime _
                And EJ.INDCAPITAO
                      Order By EJ.NUMCAMISA
                      Select New With {.Nom_Atleta = ATL.NOMATLETA, .Cod_Atleta = EJ.CODATLETA}

        ' If several rows are flagged as captain, the one with the lowest shirt number is shown;
        ' "N/D" when none is.
        If j.Count > 0 Then
            lblCapitaoAtual.Text = j(0).Nom_Atleta
        Else
            lblCapitaoAtual.Text = "N/D"
        End If
    End Sub

    Private Sub btnSalvar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSalvar.Click
        Try
            ' alteração de capitão durante o jogo
            Dim EscalacaoJogo As New GALRANIA.Dados.csEscalacaojogo
            With EscalacaoJogo
                ' With an empty list SelectedValue is Nothing, no row matches and novoCapitao(0)
                ' throws; the Catch rethrows it and Finally still closes the form.
                Dim novoCapitao = EscalacaoJogo.GetDetail(String.Empty).Where(Function(EJ) EJ.CODATLETA = lbCap.SelectedValue And EJ.CODJOGO = MGlobal.__Parametros.CodJogo)
                Dim iCodNovoCapitao = novoCapitao(0).PKCODESCALACAOJOGO
                .GetDetail(iCodNovoCapitao)
                .INDCAPITAO = True
                .Submit()
                .LimpaVar()
                ' Every other captain flag for this team in this game is then cleared, so after the
                ' save only the chosen player is flagged.
                For Each item In .GetDetail("cod_jogo = " & MGlobal.__Parametros.CodJogo & " and cod_time = " & iCodTime & " and ind_capitao = 1")
                    If item.PKCODESCALACAOJOGO <> iCodNovoCapitao Then
                        .GetDetail(item.PKCODESCALACAOJOGO)
                        .INDCAPITAO = False
                        .Submit()
                        .LimpaVar()
                    End If
                Next
            End With
            ' The history row points at the captain read back after saving; if none is flagged, no
            ' history is written.
            Dim jog = From EJ In EscalacaoJogo.GetDetail(String.Empty) Where EJ.CODJOGO = MGlobal.__Parametros.CodJogo And EJ.INDCAPITAO And EJ.CODTIME = iCodTime Select EJ.PKCODESCALACAOJOGO, EJ.CODTIME
            If jog.Count > 0 Then
                Dim HC As New GALRANIA.Dados.csHistoricocapitao
                With HC
                    .LimpaVar()
                    .CODESCALACAOJOGO = jog(0).PKCODESCALACAOJOGO
                    .DATCTRINCLUSAO = Date.Now
                    .NOMCTRACESSO = MGlobal.__Parametros.NomAcesso
                    .NOMCTRPROCESSO = "frmAlteracaoCapitao"
                    .Submit()
                End With
            End If
        Catch ex As Exception
            Throw New Exception(GALRANIA.Tools.Properties.TrataErro(New Exception(ex.Message & " - SalvarCapitão - linha: " & Erl())))
        Finally
            ' Runs whether or not the save succeeded, so the form always closes. For beach the
            ' calling sheet is refreshed through late binding, so frmIN must expose a public
            ' AtualizaCapitao taking the team code, or the call fails at run time.
            If __Parametros.CodModalidade = 4 Then
                CObj(frmIN).AtualizaCapitao(iCodTime)
            End If
            Me.Close()
        End Try
    End Sub

    Private Sub btnSalvar_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles btnSalvar.MouseEnter
        Me.Cursor = Cursors.Hand
    End Sub

    Private Sub btnCancelar_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles btnCancelar.MouseEnter
        Me.Cursor = Cursors.Hand
    End Sub

    Private Sub btnCancelar_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles btnCancelar.MouseLeave
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub btnSalvar_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles btnSalvar.MouseLeave
        Me.Cursor = Cursors.Default
    End Sub

End Class
