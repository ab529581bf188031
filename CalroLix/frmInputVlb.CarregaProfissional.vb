' Builds the staff list for one team of the current game and shows it in the home or visitor grid.
' Each staff member on the team's roster gets a penalty level worked out from the game actions
' recorded against them. The finished list is kept in lProfissionaisA or lProfissionaisB,
' depending on whether the team is the game's team A. The method depends on __Parametros.CodJogo
' and the iNumEtapa field already being set for the current stage.
Imports GALRANIA.Dados
Imports GALRANIA.Tools
Imports Microsoft.VisualBasic.PowerPacks

Partial Public Class frmInputVlb
    Inherits System.Windows.Forms.Form

#Region "Variaveis Privadas"

#End Region

#Region "Metodos Privados"

#Region "Carrega Profissionais"

    ''' <summary>
    ''' iCodTime is the team to load; it is compared with the game's CODEQUIPEA to pick the stored
    ''' list, and with the global CodEquipeA to pick the grid.
    ''' </summary>
    Private Sub carregaProfissional(ByVal iCodTime As Integer)
        Try
            Dim oEscalacaoProfissional As New csEscalacaoprofissional
            Dim oProfissional As New csProfissionalfiliado
            Dim oFuncao As New csFuncaotecnica
            Dim oFundamento As New csFundamento
            Dim oAcaoFundamento As New csAcaojogo

            Dim oEtapa As New csEtapa
            Dim oJogo As New csJogo

            Dim iPenalidade As Integer = 0

            Dim lProfissionais = New List(Of clsProfissionaisVolei)

            oJogo.GetDetail(__Parametros.CodJogo)

            ' etapa(0) below assumes a stage row exists for this game and iNumEtapa; if there is
            ' none, the indexing fails and the error goes to the Catch.
            Dim etapa = From ET In oEtapa.GetDetail(String.Empty) Where ET.CODJOGO = __Parametros.CodJogo And ET.NUMETAPA = iNumEtapa

            Dim iCodTimeEsquerda = etapa(0).CODTIMEESQUERDA
            Dim iCodTimeDireita = etapa(0).CODTIMEDIREITA

            ' Staff come from the team's roster rows, joined to the staff table for their names
            ' and ordered by name.
            Dim profissionaisEtapa = From EP In oEscalacaoProfissional.GetDetail(String.Empty) Join PF In oProfissional.GetDetail(String.Empty) _
                     On EP.CODPROFISSIONALFILIADO Equals PF.PKCODPROFISSIONALFILIADO _
                 Where EP.CODTIME = iCodTime _
                 Select PF.PKCODPROFISSIONALFILIADO, PF.NOMPROFISSIONALFILIADO _
                 Order By NOMPROFISSIONALFILIADO

            For Each prof In profissionaisEtapa

                Dim oProfV As New clsProfissionaisVolei
                ' Reset for each person so a level never carries over from the previous staff
                ' member.
                iPenalidade = 0

                oProfV.codProfissional = prof.PKCODPROFISSIONALFILIADO
                oProfV.nomProfissional = prof.NOMPROFISSIONALFILIADO

                ' Lists every action for this person from all stages, with the fundamento name and
                ' the stage it happened in.
                Dim penalidadeProf = From b In (From AJ In oAcaoFundamento.GetDetail(String.Empty) Join PF In oProfissional.GetDetail(String.Empty) _
                         On AJ.CODPROFISSIONALFILIADO Equals PF.PKCODPROFISSIONALFILIADO) _
                     Join FU In oFundamento.GetDetail(String.Empty) On b.AJ.CODFUNDAMENTO Equals FU.PKCODFUNDAMENTO _
                     Where b.PF.PKCODPROFISSIONALFILIADO = prof.PKCODPROFISSIONALFILIADO _
                     Select FU.INDPONTO, FU.NOMFUNDAMENTO, b.AJ.NUMETAPA

                ' Levels are 0 none, 1 warning, 2 exclusion in the current stage and 3
                ' disqualification in any stage. For example, ADVERTÊNCIA then EXCLUSÃO in stage
                ' iNumEtapa gives 1, then 2; a later ADVERTÊNCIA leaves it at 2 because of the <=
                ' 1 test.
                For Each FUN In penalidadeProf

                    ' Disqualification is the highest level, so the scan of this person's actions
                    ' stops here.
                    If FUN.NOMFUNDAMENTO = "DESQUALIFICAÇÃO" Then
                        iPenalidade = 3
                        Exit For
                    End If
                    If FUN.NOMFUNDAMENTO = "ADVERTÊNCIA" And iPenalidade <= 1 Then
                        iPenalidade = 1
                    ElseIf (FUN.NOMFUNDAMENTO = "PENALIDADE" Or FUN.NOMFUNDAMENTO = "RETARDO") And iPenalidade <= 1 Then
                        Continue For
                    ElseIf FUN.NOMFUNDAMENTO = "EXCLUSÃO" And FUN.NUMETAPA = iNumEtapa Then
                        iPenalidade = 2

                    End If
                Next


                oProfV.iPenalidade = iPenalidade
                lProfissionais.Add(oProfV)
            Next

            ' The list is stored under team A or team B by the game record, not by the global
            ' parameters.
            If iCodTime = oJogo.CODEQUIPEA Then
                lProfissionaisA = lProfissionais

            Else

                lProfissionaisB = lProfissionais
            End If


            If iCodTime = MGlobal.__Parametros.CodEquipeA Then

                ' IIf selects the list just stored, sorted again by name, as the grid's source.
                dgvComissaoCasa.DataSource = (IIf(oJogo.CODEQUIPEA = iCodTime, _
                                         (From x In lProfissionaisA.ToList Order By x.nomProfissional Select x).ToList, _
                                         (From x In lProfissionaisB.ToList Order By x.nomProfissional Select x).ToList))
            Else
                dgvComissaoVisitante.DataSource = (IIf(oJogo.CODEQUIPEA = iCodTime, _
                                         (From x In lProfissionaisA.ToList Order By x.nomProfissional Select x).ToList, _
                                         (From x In lProfissionaisB.ToList Order By x.nomProfissional Select x).ToList))

            End If

        Catch ex As Exception
            ' The caller receives a new exception built from TrataErro's result, with the method
            ' name and the Erl() value added to the original message.
            Throw New Exception(TrataErro(New Exception(ex.Message + " - carregaProfissional - linha: " & Erl())))
        End Try
    End Sub

#End Region

#End Region

End Class
