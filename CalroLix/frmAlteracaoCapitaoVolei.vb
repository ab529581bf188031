' Lets the user pick a new captain for one volleyball team from the athlete list handed in by the
' calling frmInputVlb. On load, it fills a list box with eligible starters and shows the current
' captain. Saving moves the captain flag in that shared list to the selected athlete. It then
' records a captain-history row when that athlete has a lineup entry in the current game. Finally
' it reports the team and captain codes back through frmIN.AtualizaCapitao and closes.
Imports System.Windows.Forms

Public Class frmAlteracaoCapitaoVolei
    Dim sNom_Equipe As String = String.Empty
    Dim iCodTime As String = 0
    Dim frmIN As frmInputVlb
    Dim listaAtletas As List(Of clsAtletasVolei)

    ''' <summary>
    ''' lAtletas is a List, a reference type, so listaAtletas refers to the caller's own list, and
    ''' flag changes made here are seen by the caller.
    ''' </summary>
    Public Sub New(ByVal sNom_EquipeInput As String, ByVal iCodEquipe As Integer, ByRef frmInput As frmInputVlb, ByVal lAtletas As List(Of clsAtletasVolei))
        InitializeComponent()
        sNom_Equipe = sNom_EquipeInput
        iCodTime = iCodEquipe
        frmIN = frmInput
        Me.btnCancelar.Enabled = False
        listaAtletas = lAtletas
    End Sub

    Private Sub frmAlteracaoCapitao_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.lblEquipe.Text = sNom_Equipe

        Dim dtbCaps As DataTable = New DataTable()
        Dim dtrCaps As DataRow

        Dim csESCwhere As GALRANIA.Dados.csEscalacaojogo = New GALRANIA.Dados.csEscalacaojogo
        Dim csATLwhere As GALRANIA.Dados.csAtleta = New GALRANIA.Dados.csAtleta

        dtbCaps.Columns.Add("Nom_Atleta", Type.GetType("System.String"))
        dtbCaps.Columns.Add("Cod_Atleta", Type.GetType("System.Int32"))

        ' Candidates are starters who are neither the current captain nor libero. They must also
        ' have at least one lineup record joined to their athlete record that is not marked as
        ' disqualified for the match or for the set. Only the first matching record supplies the
        ' row.
        For Each atleta In listaAtletas
            If Not atleta.bCapitao And atleta.bTitular And Not atleta.bLibero Then
                Dim csESClista = (From EJ In csESCwhere.GetDetail(String.Empty) Join AT In csATLwhere.GetDetail(String.Empty)
                                 On EJ.CODATLETA Equals AT.PKCODATLETA
                                 Where AT.PKCODATLETA = atleta.codAtleta And Not EJ.INDDESQUALIFICADO And Not EJ.INDDESQUALIFICADOSET Select New With {.Nom_Atleta = AT.NOMATLETA, .Cod_Atleta = EJ.CODATLETA})

                If csESClista.Count > 0 Then
                    dtrCaps = dtbCaps.NewRow()
                    dtrCaps.Item("Nom_Atleta") = csESClista(0).Nom_Atleta
                    dtrCaps.Item("Cod_Atleta") = csESClista(0).Cod_Atleta
                    dtbCaps.Rows.Add(dtrCaps)
                End If
            End If
        Next

        Me.lbCap.DataSource = dtbCaps
        Me.lbCap.DisplayMember = "Nom_Atleta"
        Me.lbCap.ValueMember = "Cod_Atleta"

        ' Shows "N/D" when no athlete is flagged captain. If several are flagged, the last one in
        ' the list is shown.
        Me.lblCapitaoAtual.Text = "N/D"
        For Each atleta In listaAtletas
            If atleta.bCapitao Then
                Me.lblCapitaoAtual.Text = atleta.nomAtleta
            End If
        Next

    End Sub

    Private Sub btnSalvar_Click(sender As Object, e As EventArgs) Handles btnSalvar.Click
        Dim iCodAtletaCapitao As Integer

        Try
            ' Clears every captain flag first so that only the newly selected athlete ends up
            ' flagged.
            For Each atleta In listaAtletas
                If atleta.bCapitao Then
                    atleta.bCapitao = False
                End If
            Next

            For Each atleta In listaAtletas
                If atleta.codAtleta = Me.lbCap.SelectedValue Then
                    Dim csESC As GALRANIA.Dados.csEscalacaojogo = New GALRANIA.Dados.csEscalacaojogo

                    atleta.bCapitao = True
                    iCodAtletaCapitao = atleta.codAtleta

                    ' The history row is written only when the athlete has a lineup entry for the
                    ' game in __Parametros.CodJogo. It uses the first such entry's key.
                    Dim CodEscalacaoJogo = (From EJ In csESC.GetDetail(String.Empty) Where EJ.CODJOGO = __Parametros.CodJogo And EJ.CODATLETA = iCodAtletaCapitao Select New With {EJ.PKCODESCALACAOJOGO, EJ.CODTIME})
                    Dim qtdEsc As Boolean = CodEscalacaoJogo.Count > 0

                    If qtdEsc Then
                        Dim csHIST As GALRANIA.Dados.csHistoricocapitao = New GALRANIA.Dados.csHistoricocapitao()
                        With csHIST
                            .LimpaVar()
                            .CODESCALACAOJOGO = CodEscalacaoJogo(0).PKCODESCALACAOJOGO
                            .DATCTRINCLUSAO = DateTime.Now
                            .NOMCTRACESSO = __Parametros.NomAcesso
                            .NOMCTRPROCESSO = "frmAlteracaoCapitao"
                            .Submit()
                        End With
                    End If
                End If
            Next
        Catch ex As Exception
            Throw New Exception(GALRANIA.Tools.Properties.TrataErro(New Exception(ex.Message & " - SalvarCapitão - linha: " & Erl())))
        Finally
            ' Runs even after an error. If no athlete matched the selection, iCodAtletaCapitao is
            ' still 0 and is passed as such.
            frmIN.AtualizaCapitao(iCodTime, iCodAtletaCapitao)
            Me.Close()
        End Try
    End Sub

    ''' <summary>
    ''' The four mouse handlers show a hand cursor over either button and restore the default cursor
    ''' on leaving.
    ''' </summary>
    Private Sub btnSalvar_MouseEnter(sender As Object, e As EventArgs) Handles btnSalvar.MouseEnter
        Me.Cursor = Cursors.Hand
    End Sub

    Private Sub btnCancelar_MouseEnter(sender As Object, e As EventArgs) Handles btnCancelar.MouseEnter
        Me.Cursor = Cursors.Hand
    End Sub

    Private Sub btnCancelar_MouseLeave(sender As Object, e As EventArgs) Handles btnCancelar.MouseLeave
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub btnSalvar_MouseLeave(sender As Object, e As EventArgs) Handles btnSalvar.MouseLeave
        Me.Cursor = Cursors.Default
    End Sub
End Class
