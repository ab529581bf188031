' Loads a saved futsal match into the input form. carregarJogo fetches the match by
' __Parametros.CodJogo and loads athletes and staff for both teams. It then sets the team button
' captions and loads points, timeout requests, accumulated fouls and actions. limparGrids zeroes
' the selection codes and unselects the first row of all six grids. Both methods rethrow errors
' tagged with the method name and Erl().
#Region "IMPORTS"
Imports GALRANIA.Tools
Imports System.Drawing.Drawing2D
Imports System.Drawing
Imports GALRANIA.Dados
Imports GALRANIA.Dados.csFutsal

#End Region

Partial Public Class frmInputFutsal
    Inherits System.Windows.Forms.Form

    Private WithEvents pnlEquipeCasa As System.Windows.Forms.Panel
    Private WithEvents AlterarCapCasa As CalroLix.btnPadrao
    Private WithEvents AlterarCapVisitante As CalroLix.btnPadrao

#Region "VARIÁVEIS"
#End Region

#Region "MÉTODOS"
    Private Sub limparGrids()
        Try
            iCodAtletaSelecionado = 0 : iCodTimeSelecionado = 0
            iCodTecnicoSelecionado = 0
            ' Only row 0 is unselected, and the Count check keeps an empty grid from raising an
            ' index error.
            If dgvReservaCasa.Rows.Count > 0 Then dgvReservaCasa.Rows(0).Selected = False
            If dgvReservaVisitante.Rows.Count > 0 Then dgvReservaVisitante.Rows(0).Selected = False
            If dgvTitularCasa.Rows.Count > 0 Then dgvTitularCasa.Rows(0).Selected = False
            If dgvTitularVisitante.Rows.Count > 0 Then dgvTitularVisitante.Rows(0).Selected = False
            If dgvComissaoCasa.Rows.Count > 0 Then dgvComissaoCasa.Rows(0).Selected = False
            If dgvComissaoVisitante.Rows.Count > 0 Then dgvComissaoVisitante.Rows(0).Selected = False
        Catch ex As Exception
            Throw New Exception(Properties.TrataErro(New Exception(ex.Message & " - limparGrids - linha: " & Erl())))
        End Try
    End Sub

    Public Sub carregarJogo()
        Try
            Dim objJogo As New csJogo
            ' The team codes of the match come from this record.
            objJogo.GetDetail(__Parametros.CodJogo)

            ' Team A is loaded before team B, each through the same athlete-then-staff pair of
            ' calls.
            carregaAtleta(objJogo.CODEQUIPEA)
            carregaProfissional(objJogo.CODEQUIPEA)
            carregaAtleta(objJogo.CODEQUIPEB)
            carregaProfissional(objJogo.CODEQUIPEB)

            'Carrega os dados das equipes
            Dim objTime As New GALRANIA.Dados.csTime
            objTime.GetDetail(objJogo.CODEQUIPEA)
            btnEquipeCasa.Text = objTime.NOMTIME
            ' The csTime object is reused, so its values are cleared before team B's detail is
            ' loaded.
            objTime.LimpaVar()
            objTime.GetDetail(objJogo.CODEQUIPEB)
            btnEquipeVisitante.Text = objTime.NOMTIME

            'Carrega pontos
            carregaPontos(__Parametros.CodEquipeA)
            carregaPontos(__Parametros.CodEquipeB)

            'Carrega Pedido de tempo
            carregaPedidoTempo(__Parametros.CodEquipeA, True)
            ' The Boolean marks the home team: True for team A, False for team B.
            carregaPedidoTempo(__Parametros.CodEquipeB, False)

            'Carrega faltas das equipes do jogo
            FaltasAcumulada(__Parametros.CodEquipeA, True)
            FaltasAcumulada(__Parametros.CodEquipeB, False)


            'Carrega ações executadas para o jogo
            carregaAcao(0)
        Catch ex As Exception
            Throw New Exception(Properties.TrataErro(New Exception(ex.Message & " - carregarJogo - linha: " & Erl())))
        End Try
    End Sub
#End Region

#Region "EVENTOS"
#End Region
End Class
