' When the form is shown, marks athletes in the two team grids based on recorded game actions,
' unless bMontaTela is set. Two LINQ queries join actions to fundamentos by code and to the lineup
' by athlete and game, which supplies each action's team. The first query feeds GridCartaoAmarelo
' and the second feeds MudarCorGrid, both with False as the third argument. The team grids must
' already be filled, since a team with an empty grid is skipped.
Imports CB.Tools.ControlBox
Imports CB.Tools.TratarControles
Imports GALRANIA.Dados

Partial Public Class frmInputHdb
    Inherits System.Windows.Forms.Form

    'Variáveis

    Private Sub frmInputHdb_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Shown
        ' Any exception, including one from the data loads, is caught and shown in an error dialog
        ' instead of leaving the Shown handler.
        Try

            ' While bMontaTela is True, the handler returns before any query runs, so no grid
            ' marking happens.
            If bMontaTela = True Then
                Exit Sub
            End If

            Dim ES As New GALRANIA.Dados.csEscalacaojogo
            Dim F As New GALRANIA.Dados.csFundamento
            Dim AcaoJogo As New GALRANIA.Dados.csAcaojogo

            ' The lineup join uses a composite key of athlete and game, so an action only gets a
            ' team when that athlete is listed for that same game. The filter keeps the current
            ' game and stage, fundamento 37, and INDFALTA set.
            Dim listaAJ = AcaoJogo.GetDetail(String.Empty).Join(F.GetDetail(String.Empty), Function(AJ) AJ.CODFUNDAMENTO, Function(FU) FU.PKCODFUNDAMENTO, Function(AJ, FU) New With {.AJ = AJ, .FU = FU}).Join(ES.GetDetail(String.Empty), Function(b) New With {Key .Key0 = b.AJ.CODATLETA, Key .Key1 = b.AJ.CODJOGO}, Function(EJ) New With {Key .Key0 = EJ.CODATLETA, Key .Key1 = EJ.CODJOGO},
                                                                                                                               Function(b, EJ) New With {b, EJ}).Where(Function(b) b.b.AJ.NUMETAPA = iNumEtapa And b.b.AJ.CODJOGO = __Parametros.CodJogo And b.b.FU.PKCODFUNDAMENTO = 37 And b.b.FU.INDFALTA).Select(Function(b) New With {.CODATLETA = b.b.AJ.CODATLETA, .CODFUNDAMENTO = b.b.AJ.CODFUNDAMENTO, .CODTIME = b.EJ.CODTIME}) 'Cartao amarelo!
            If listaAJ.Count() > 0 Then
                For Each linha In listaAJ
                    ' Rows whose team matches neither configured team are ignored.
                    If linha.CODTIME = __Parametros.CodEquipeA Then
                        If Me.DtgTimeA.Rows.Count > 0 Then
                            GridCartaoAmarelo(linha.CODATLETA, linha.CODTIME, False)
                        End If
                    ElseIf linha.CODTIME = __Parametros.CodEquipeB Then
                        If Me.DtgTimeB.Rows.Count > 0 Then
                            GridCartaoAmarelo(linha.CODATLETA, linha.CODTIME, False)
                        End If
                    End If
                Next
            End If

            ' This query matches the one above except that it has no stage filter, so fundamento
            ' 39 actions from every stage of the game are included.
            Dim listaAJA = AcaoJogo.GetDetail(String.Empty).Join(F.GetDetail(String.Empty), Function(AJ) AJ.CODFUNDAMENTO, Function(FU) FU.PKCODFUNDAMENTO, Function(AJ, FU) New With {.AJ = AJ, .FU = FU}).Join(ES.GetDetail(String.Empty), Function(b) New With {Key .Key0 = b.AJ.CODATLETA, Key .Key1 = b.AJ.CODJOGO}, Function(EJ) New With {Key .Key0 = EJ.CODATLETA, Key .Key1 = EJ.CODJOGO},
                                                                                                                                Function(b, EJ) New With {b, EJ}).Where(Function(b) b.b.AJ.CODJOGO = __Parametros.CodJogo And b.b.FU.PKCODFUNDAMENTO = 39 And b.b.FU.INDFALTA).Select(Function(b) New With {.CODATLETA = b.b.AJ.CODATLETA, .CODFUNDAMENTO = b.b.AJ.CODFUNDAMENTO, .CODTIME = b.EJ.CODTIME}) 'FALTAS
            If listaAJA.Count() > 0 Then
                For Each linha In listaAJA
                    If linha.CODTIME = __Parametros.CodEquipeA Then
                        If Me.DtgTimeA.Rows.Count > 0 Then
                            MudarCorGrid(linha.CODATLETA, linha.CODTIME, False)
                        End If
                    ElseIf linha.CODTIME = __Parametros.CodEquipeB Then
                        If Me.DtgTimeB.Rows.Count > 0 Then
                            MudarCorGrid(linha.CODATLETA, linha.CODTIME, False)
                        End If
                    End If
                Next
            End If
        Catch ex As Exception
            ' Only the original message text, the handler name and Erl() reach TrataErro. The
            ' original exception's type and stack trace are not passed on.
            MessageBox.Show(GALRANIA.Tools.Properties.TrataErro(New Exception(ex.Message & " - frmInputHdb_Shown - linha: " & Erl())), "Erro", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

End Class
