' Records the period (etapa) and minute of a match event: a fundamento action for an athlete or a
' professional, a substitution, or a team's time request. Each of the three constructors fixes the
' mode in sTipoAcao, the team and the people involved. Load builds the combos through MontaCombo
' and fits labels and panels to the mode, and it may turn a yellow card into a red when that
' yellow would be the second. On confirm, btnDefinir_Click turns the typed minute into seconds and
' runs the matching check against the game's stored actions, substitutions and lineup flags. It
' then writes the records through the GALRANIA.Dados classes, reloads the calling input form and
' closes.
Imports GALRANIA.Tools.Properties
Public Class frmDefineTempo

    ''' <summary>
    ''' Set when the dialog is opened from frmInputFutebol. When it is not Nothing, red cards use
    ''' code 66 instead of 78, goal types 70, 71 and 68 are offered, and this form is the one
    ''' reloaded after saving.
    ''' </summary>
    Private frmInput As frmInputFutebol
    ''' <summary>
    ''' The parent used whenever frmInput is Nothing. The time-request constructor sets only this
    ''' field.
    ''' </summary>
    Private frmInputFut7 As frmInputFutebol7
    ''' <summary>
    ''' Filled by the constructors. An iCodAtleta of 0 sends an action to the professional checks.
    ''' iCodFundamento can change later: Load switches it for a second yellow, btnDefinir_Click sets
    ''' it from the goal-type combo, and Acao switches it to a red after two yellows.
    ''' </summary>
    Private iCodProfissional, iCodFundamento, iCodAtleta, iCodTime, iCodAtletaEntrada, iCodAtletaSaida As Integer
    ''' <summary>
    ''' Mode chosen by the constructor: "acao", "substituicao" or "tempo". Load, btnDefinir_Click
    ''' and VerificaAtletaApto switch on it after Trim and ToLower.
    ''' </summary>
    Private sTipoAcao As String
    ''' <summary>
    ''' Set in Load when the person already has exactly one yellow in this game. Acao then writes
    ''' the red with the second-yellow reason and removes or recodes that first yellow.
    ''' </summary>
    Private bApagaAmarelo As Boolean = False

    ''' <summary>
    ''' Decides whether the professional in iCodProfissional may get iCodFundamento at the selected
    ''' etapa and iQtdSegundos. It shows an error box and returns False at the first rule that
    ''' blocks, and returns True otherwise. Two groups of rules run in order: limits set by an
    ''' existing red card, then, when the new action is itself a red, limits set by the
    ''' professional's other actions.
    ''' </summary>
    Private Function VerificaAptoAcaoProfissional(ByVal iQtdSegundos As Integer) As Boolean
        Try
            Dim dtEP As New GALRANIA.Dados.csEscalacaoprofissional
            Dim dtAJ As New GALRANIA.Dados.csAcaojogo
            Dim dtJogo As New GALRANIA.Dados.csJogo
            Dim bExpulso As Boolean = False
            ' dtJogo holds the game named by __Parametros.CodJogo, and its PKCODJOGO filters the
            ' queries below.
            dtJogo.GetDetail(__Parametros.CodJogo)
            ' Reads INDDESQUALIFICADO from the first lineup row of this professional in this game.
            ' With no row, bExpulso stays False and the red-card limits are skipped.
            Dim colDesq = (From EP In dtEP.GetDetail Where EP.CODPROFISSIONALFILIADO = iCodProfissional And EP.CODJOGO = dtJogo.PKCODJOGO Select EP.INDDESQUALIFICADO)
            If colDesq.Count > 0 Then
                bExpulso = colDesq(0)
            End If


            If bExpulso Then
                'Cartao vermelho do prof
                Dim colCard = (From AJ In dtAJ.GetDetail Where AJ.CODJOGO = dtJogo.PKCODJOGO And AJ.CODPROFISSIONALFILIADO = iCodProfissional And (AJ.CODFUNDAMENTO = 66 Or AJ.CODFUNDAMENTO = 78) Select AJ.PKCODACAOJOGO)

                ' If the flag is set but no red with code 66 or 78 is stored, none of these limits
                ' apply. Otherwise only the first red found sets the limit.
                If colCard.Count > 0 Then
                    ' GetDetail with a key fills dtAJ's own fields with that record; the tests
                    ' below read NUMETAPA and QTDTEMPOJOGO from it.
                    dtAJ.GetDetail(colCard(0))
                    ' A yellow (65 or 77) is refused once a red exists, whatever the etapa or
                    ' time.
                    If (iCodFundamento = 65 Or iCodFundamento = 77) Then
                        MessageBox.Show("Não é possível continuar, por ter ocorrido uma substituição/cartão vermelho em um tempo de jogo que inviabiliza esta ação.", "Erro", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Return False
                    End If

                    ' A red stored as etapa 7, which Acao uses for the ANT row, blocks every
                    ' further action.
                    If dtAJ.NUMETAPA = 7 Then
                        MessageBox.Show("Não é possível continuar, por ter ocorrido uma substituição/cartão vermelho em um tempo de jogo que inviabiliza esta ação.", "Erro", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Return False
                    End If

                    ' A red stored as 8, the INT code, blocks any selection whose combo value is
                    ' above 1, unless the selected row is INT itself.
                    If dtAJ.NUMETAPA = 8 And cmbEtapa.SelectedValue > 1 And cmbEtapa.Text <> "INT" Then
                        MessageBox.Show("Não é possível continuar, por ter ocorrido uma substituição/cartão vermelho em um tempo de jogo que inviabiliza esta ação.", "Erro", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Return False
                    End If

                    ' A red stored under a lower etapa code than the selected combo value blocks
                    ' the action. This compares the stored code with the combo's cod column.
                    If dtAJ.NUMETAPA < cmbEtapa.SelectedValue Then
                        MessageBox.Show("Não é possível continuar, por ter ocorrido uma substituição/cartão vermelho em um tempo de jogo que inviabiliza esta ação.", "Erro", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Return False
                    End If

                    ' In the red's own etapa, the action must come strictly before the red.
                    ' Example: with a red at 1500 seconds, minute 25 (1500) is refused and minute
                    ' 24 (1440) passes.
                    If dtAJ.NUMETAPA = cmbEtapa.SelectedValue Then
                        If iQtdSegundos > dtAJ.QTDTEMPOJOGO Then
                            MessageBox.Show("Não é possível continuar, por ter ocorrido uma substituição/cartão vermelho em um tempo de jogo que inviabiliza esta ação.", "Erro", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            Return False
                        ElseIf iQtdSegundos = dtAJ.QTDTEMPOJOGO Then
                            MessageBox.Show("Não é possível continuar, por ter ocorrido uma substituição/cartão vermelho em um tempo de jogo que inviabiliza esta ação.", "Erro", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            Return False
                        End If


                    End If


                End If
            End If

            ' When the new action is a red for a professional and the etapa is not TER, every
            ' stored action of this professional is scanned. An expulsion cannot be placed before
            ' something they already did.
            If (iCodFundamento = 66 Or iCodFundamento = 78) And iCodProfissional <> 0 And cmbEtapa.Text <> "TER" Then
                Dim ProxAcao = (From AJ In dtAJ.GetDetail Where AJ.CODJOGO = dtJogo.PKCODJOGO And AJ.CODPROFISSIONALFILIADO = iCodProfissional Select AJ.PKCODACAOJOGO, AJ.NUMETAPA, AJ.QTDTEMPOJOGO)
                For Each ProxAc In ProxAcao
                    ' At INT, any stored action in etapa 2 or 9 comes later than the interval and
                    ' blocks the red.
                    If cmbEtapa.Text = "INT" Then
                        If ProxAc.NUMETAPA = 2 Or ProxAc.NUMETAPA = 9 Then
                            MessageBox.Show("Não é possível continuar, por ter ocorrido uma ação em um tempo de jogo que inviabiliza esta expulsão.", "Erro", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            Return False
                        End If
                    ElseIf cmbEtapa.Text = "ANT" Then
                        ' At ANT, the only stored actions allowed are others also stored as 7; any
                        ' other etapa blocks the red.
                        If ProxAc.NUMETAPA <> 7 Then
                            MessageBox.Show("Não é possível continuar, por ter ocorrido uma ação em um tempo de jogo que inviabiliza esta expulsão.", "Erro", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            Return False
                        End If
                    Else
                        ' For period 1, actions stored in etapa 2, 8 or 9 block the red. So do
                        ' etapa-1 actions later than the chosen second. Example: with an action
                        ' stored at 2000 s, a red at minute 30 (1800 s) is refused.
                        If cmbEtapa.SelectedValue = 1 Then
                            If ProxAc.NUMETAPA = 2 Or ProxAc.NUMETAPA = 8 Or ProxAc.NUMETAPA = 9 Then
                                MessageBox.Show("Não é possível continuar, por ter ocorrido uma ação em um tempo de jogo que inviabiliza esta expulsão.", "Erro", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                Return False
                            ElseIf ProxAc.NUMETAPA = 1 Then
                                If iQtdSegundos < ProxAc.QTDTEMPOJOGO Then
                                    MessageBox.Show("Não é possível continuar, por ter ocorrido uma ação em um tempo de jogo que inviabiliza esta ação.", "Erro", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                    Return False
                                End If
                            End If
                        ElseIf cmbEtapa.SelectedValue = 2 Then
                            If ProxAc.NUMETAPA = 9 Then
                                MessageBox.Show("Não é possível continuar, por ter ocorrido uma ação em um tempo de jogo que inviabiliza esta expulsão.", "Erro", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                Return False
                            ElseIf ProxAc.NUMETAPA = 2 Then
                                If iQtdSegundos < ProxAc.QTDTEMPOJOGO Then
                                    MessageBox.Show("Não é possível continuar, por ter ocorrido uma ação em um tempo de jogo que inviabiliza esta ação.", "Erro", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                    Return False
                                End If
                            End If
                        End If

                    End If
                Next
            End If


            Return True


        Catch ex As Exception
            ' Rethrows a new plain Exception carrying the inner exception's message when there is
            ' one, otherwise the exception's own message. The original type and stack trace are
            ' not carried over. btnDefinir_Click catches it and shows it through TrataErro.
            Throw New Exception(If(ex.InnerException Is Nothing, ex.Message, ex.InnerException.Message))
        End Try
    End Function

    ''' <summary>
    ''' Athlete counterpart of VerificaAptoAcaoProfissional. It also checks the athlete's
    ''' substitutions, so an action is not placed before the athlete's entry or after their exit;
    ''' cards 65 and 66 are allowed in several of those cases. It shows an error box and returns
    ''' False at the first rule that blocks, and returns True otherwise.
    ''' </summary>
    Private Function VerificaAptoAcaoAtleta(ByVal iQtdSegundos As Integer) As Boolean
        Try
            Dim dtEJ As New GALRANIA.Dados.csEscalacaojogo
            Dim dtSU As New GALRANIA.Dados.csSubstituicao
            Dim dtAJ As New GALRANIA.Dados.csAcaojogo
            Dim dtJogo As New GALRANIA.Dados.csJogo

            Dim bSubstituicao, bSubstituicao1, bExpulso As Boolean

            bSubstituicao = False
            bSubstituicao1 = False
            bExpulso = False

            dtJogo.GetDetail(__Parametros.CodJogo)
            ' Reads the disqualification flag from the athlete's first lineup row in this game;
            ' with no row, it stays False.
            Dim colDesq = (From EJ In dtEJ.GetDetail Where EJ.CODATLETA = iCodAtleta And EJ.CODJOGO = dtJogo.PKCODJOGO Select EJ.INDDESQUALIFICADO)
            If colDesq.Count > 0 Then
                bExpulso = colDesq(0)
            End If
            'Ver se teve uma substituição e acertar o tempo de jogo
            Dim iSegundosTeste As Integer
            ' Finds substitutions where this athlete came in and the outgoing athlete is non-zero.
            ' Only the first one found is used below.
            Dim colSub = (From SU In dtSU.GetDetail Where SU.CODATLETAENTRADA = iCodAtleta And SU.CODJOGO = dtJogo.PKCODJOGO And SU.CODATLETASAIDA <> 0 Select SU.PKCODSUBSTITUICAO)
            If colSub.Count > 0 Then
                bSubstituicao = True
            End If

            ' Finds substitutions where this athlete went out and the incoming athlete is
            ' non-zero. Only the first one found is used below.
            Dim colSub1 = (From SU In dtSU.GetDetail Where SU.CODATLETASAIDA = iCodAtleta And SU.CODJOGO = dtJogo.PKCODJOGO And SU.CODATLETAENTRADA <> 0 Select SU.PKCODSUBSTITUICAO)
            If colSub1.Count > 0 Then
                bSubstituicao1 = True
            End If

            If bSubstituicao Then
                dtSU.GetDetail(colSub(0))
                ' Etapa 0 is how Substituicao stores a substitution made at INT. An athlete who
                ' entered at the interval may have nothing recorded in period 1 except code 65.
                If dtSU.NUMETAPA = 0 Then
                    If cmbEtapa.SelectedValue = 1 And iCodFundamento <> 65 Then
                        MessageBox.Show("Não é possível continuar, por ter ocorrido uma substituição/cartão vermelho em um tempo de jogo que inviabiliza esta ação.", "Erro", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Return False
                    End If
                Else
                    If dtSU.NUMETAPA = cmbEtapa.SelectedValue Then
                        ' Turns the stored entry time back into seconds from its minute and second
                        ' parts; the action must come strictly after it. Example: an entry stored
                        ' as 20:00 gives 1200, so minute 20 is refused and minute 21 (1260)
                        ' passes.
                        iSegundosTeste = (Convert.ToDateTime(dtSU.DATTEMPOJOGO).Minute * 60) + Convert.ToDateTime(dtSU.DATTEMPOJOGO).Second
                        If iQtdSegundos < iSegundosTeste Then
                            MessageBox.Show("Não é possível continuar, por ter ocorrido uma substituição/cartão vermelho em um tempo de jogo que inviabiliza esta ação.", "Erro", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            Return False
                        ElseIf iQtdSegundos = iSegundosTeste Then
                            MessageBox.Show("Não é possível continuar, por ter ocorrido uma substituição/cartão vermelho em um tempo de jogo que inviabiliza esta ação.", "Erro", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            Return False
                        End If

                    Else
                        ' An athlete who entered in period 2 can have nothing recorded in period
                        ' 1.
                        If cmbEtapa.SelectedValue = 1 And dtSU.NUMETAPA = 2 Then
                            MessageBox.Show("Não é possível continuar, por ter ocorrido uma substituição/cartão vermelho em um tempo de jogo que inviabiliza esta ação.", "Erro", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            Return False
                        End If
                        ' At INT, an entry stored in etapa 1 refuses every code but 65. At ANT,
                        ' every code but 65 is refused whatever the entry's etapa.
                        If cmbEtapa.Text = "INT" Then
                            If (dtSU.NUMETAPA = 1 And iCodFundamento <> 65) Then
                                MessageBox.Show("Não é possível continuar, por ter ocorrido uma substituição/cartão vermelho em um tempo de jogo que inviabiliza esta ação.", "Erro", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                Return False
                            End If
                        ElseIf cmbEtapa.Text = "ANT" Then
                            If (iCodFundamento <> 65) Then
                                MessageBox.Show("Não é possível continuar, por ter ocorrido uma substituição/cartão vermelho em um tempo de jogo que inviabiliza esta ação.", "Erro", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                Return False
                            End If
                        End If
                    End If


                End If


            End If


            If bSubstituicao1 Then
                dtSU.GetDetail(colSub1(0))
                ' An athlete who left at the interval (etapa 0) cannot have actions in period 2 or
                ' TER unless they are card codes 65 or 66.
                If dtSU.NUMETAPA = 0 Then
                    If ((cmbEtapa.SelectedValue = 2 Or cmbEtapa.Text = "TER") And (iCodFundamento <> 66 And iCodFundamento <> 65)) Then
                        MessageBox.Show("Não é possível continuar, por ter ocorrido uma substituição/cartão vermelho em um tempo de jogo que inviabiliza esta ação.", "Erro", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Return False
                    End If
                ElseIf dtSU.NUMETAPA = 1 Then
                    ' Left in period 1: selections of period 2, TER or INT allow only codes 65 and
                    ' 66. In period 1 itself, any code may be at or before the exit second.
                    ' Example: an exit at 1800 allows minute 30 but refuses minute 31.
                    If ((cmbEtapa.SelectedValue = 2 Or cmbEtapa.Text = "TER" Or cmbEtapa.Text = "INT") And (iCodFundamento <> 66 And iCodFundamento <> 65)) Then
                        MessageBox.Show("Não é possível continuar, por ter ocorrido uma substituição/cartão vermelho em um tempo de jogo que inviabiliza esta ação.", "Erro", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Return False
                    ElseIf cmbEtapa.SelectedValue = 1 Then
                        iSegundosTeste = (Convert.ToDateTime(dtSU.DATTEMPOJOGO).Minute * 60) + Convert.ToDateTime(dtSU.DATTEMPOJOGO).Second
                        If iQtdSegundos > iSegundosTeste Then
                            MessageBox.Show("Não é possível continuar, por ter ocorrido uma substituição/cartão vermelho em um tempo de jogo que inviabiliza esta ação.", "Erro", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            Return False
                        End If
                    End If
                ElseIf dtSU.NUMETAPA = 2 Then
                    ' Left in period 2: TER allows only codes 65 and 66. Other codes in period 2
                    ' must be at or before the exit second.
                    If cmbEtapa.Text = "TER" And (iCodFundamento <> 66 And iCodFundamento <> 65) Then
                        MessageBox.Show("Não é possível continuar, por ter ocorrido uma substituição/cartão vermelho em um tempo de jogo que inviabiliza esta ação.", "Erro", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Return False
                    End If
                    If cmbEtapa.SelectedValue = 2 And (iCodFundamento <> 66 And iCodFundamento <> 65) Then
                        iSegundosTeste = (Convert.ToDateTime(dtSU.DATTEMPOJOGO).Minute * 60) + Convert.ToDateTime(dtSU.DATTEMPOJOGO).Second
                        If iQtdSegundos > iSegundosTeste Then
                            MessageBox.Show("Não é possível continuar, por ter ocorrido uma substituição/cartão vermelho em um tempo de jogo que inviabiliza esta ação.", "Erro", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            Return False
                        End If
                    End If
                End If


            End If


            ' Applies the same red-card limits as in VerificaAptoAcaoProfissional, matched on
            ' CODATLETA instead of the professional.
            If bExpulso Then
                'Cartao vermelho do atleta
                Dim colCard = (From AJ In dtAJ.GetDetail Where AJ.CODJOGO = dtJogo.PKCODJOGO And AJ.CODATLETA = iCodAtleta And (AJ.CODFUNDAMENTO = 66 Or AJ.CODFUNDAMENTO = 78) Select AJ.PKCODACAOJOGO)

                If colCard.Count > 0 Then
                    dtAJ.GetDetail(colCard(0))
                    If (iCodFundamento = 65 Or iCodFundamento = 77) Then
                        MessageBox.Show("Não é possível continuar, por ter ocorrido uma substituição/cartão vermelho em um tempo de jogo que inviabiliza esta ação.", "Erro", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Return False
                    End If

                    If dtAJ.NUMETAPA = 7 Then
                        MessageBox.Show("Não é possível continuar, por ter ocorrido uma substituição/cartão vermelho em um tempo de jogo que inviabiliza esta ação.", "Erro", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Return False
                    End If

                    If dtAJ.NUMETAPA = 8 And cmbEtapa.SelectedValue > 1 And cmbEtapa.Text <> "INT" Then
                        MessageBox.Show("Não é possível continuar, por ter ocorrido uma substituição/cartão vermelho em um tempo de jogo que inviabiliza esta ação.", "Erro", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Return False
                    End If

                    If dtAJ.NUMETAPA < cmbEtapa.SelectedValue Then
                        MessageBox.Show("Não é possível continuar, por ter ocorrido uma substituição/cartão vermelho em um tempo de jogo que inviabiliza esta ação.", "Erro", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Return False
                    End If

                    If dtAJ.NUMETAPA = cmbEtapa.SelectedValue Then
                        If iQtdSegundos > dtAJ.QTDTEMPOJOGO Then
                            MessageBox.Show("Não é possível continuar, por ter ocorrido uma substituição/cartão vermelho em um tempo de jogo que inviabiliza esta ação.", "Erro", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            Return False
                        ElseIf iQtdSegundos = dtAJ.QTDTEMPOJOGO Then
                            MessageBox.Show("Não é possível continuar, por ter ocorrido uma substituição/cartão vermelho em um tempo de jogo que inviabiliza esta ação.", "Erro", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            Return False
                        End If

                    End If


                End If
            End If
            'END IF de Expulso
            If (iCodFundamento = 66 Or iCodFundamento = 78) And iCodAtleta <> 0 And cmbEtapa.Text <> "TER" Then
                ' When the new action is a red for this athlete outside TER, the athlete's stored
                ' actions are scanned with the same etapa rules as in the professional version.
                Dim ProxAcao = (From AJ In dtAJ.GetDetail Where AJ.CODJOGO = dtJogo.PKCODJOGO And AJ.CODATLETA = iCodAtleta Select AJ.PKCODACAOJOGO, AJ.NUMETAPA, AJ.QTDTEMPOJOGO)
                For Each ProxAc In ProxAcao
                    If cmbEtapa.Text = "INT" Then
                        If ProxAc.NUMETAPA = 2 Or ProxAc.NUMETAPA = 9 Then
                            MessageBox.Show("Não é possível continuar, por ter ocorrido uma ação em um tempo de jogo que inviabiliza esta expulsão.", "Erro", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            Return False
                        End If
                    ElseIf cmbEtapa.Text = "ANT" Then
                        If ProxAc.NUMETAPA <> 7 Then
                            MessageBox.Show("Não é possível continuar, por ter ocorrido uma ação em um tempo de jogo que inviabiliza esta expulsão.", "Erro", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            Return False
                        End If
                    Else
                        If cmbEtapa.SelectedValue = 1 Then
                            If ProxAc.NUMETAPA = 2 Or ProxAc.NUMETAPA = 8 Or ProxAc.NUMETAPA = 9 Then
                                MessageBox.Show("Não é possível continuar, por ter ocorrido uma ação em um tempo de jogo que inviabiliza esta expulsão.", "Erro", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                Return False
                            ElseIf ProxAc.NUMETAPA = 1 Then
                                If iQtdSegundos < ProxAc.QTDTEMPOJOGO Then
                                    MessageBox.Show("Não é possível continuar, por ter ocorrido uma ação em um tempo de jogo que inviabiliza esta ação.", "Erro", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                    Return False
                                End If
                            End If
                        ElseIf cmbEtapa.SelectedValue = 2 Then
                            If ProxAc.NUMETAPA = 9 Then
                                MessageBox.Show("Não é possível continuar, por ter ocorrido uma ação em um tempo de jogo que inviabiliza esta expulsão.", "Erro", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                Return False
                            ElseIf ProxAc.NUMETAPA = 2 Then
                                If iQtdSegundos < ProxAc.QTDTEMPOJOGO Then
                                    MessageBox.Show("Não é possível continuar, por ter ocorrido uma ação em um tempo de jogo que inviabiliza esta ação.", "Erro", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                    Return False
                                End If
                            End If
                        End If

                    End If
                Next
            End If

            Return True

        Catch ex As Exception
            Throw New Exception(If(ex.InnerException Is Nothing, ex.Message, ex.InnerException.Message))
        End Try
    End Function

    ''' <summary>
    ''' Checks a substitution from the side of the outgoing athlete in iCodAtletaSaida. None of
    ''' their period actions may lie at or after the chosen time, and a disqualified outgoing
    ''' athlete cannot be replaced. It shows an error box and returns False when blocked, and
    ''' returns True otherwise.
    ''' </summary>
    Private Function VerificaAptoSubstituicao(ByVal iQtdSegundos As Integer) As Boolean
        Try
            Dim dtEJ As New GALRANIA.Dados.csEscalacaojogo
            Dim dtSU As New GALRANIA.Dados.csSubstituicao
            Dim dtAtleta As New GALRANIA.Dados.csAtleta
            Dim dtAT As GALRANIA.Dados.csAtleta
            Dim dtAcaoJogo As New GALRANIA.Dados.csAcaojogo
            Dim dtJogo As New GALRANIA.Dados.csJogo

            Dim bTrocou, bExpulso As Boolean
            bTrocou = False
            bExpulso = False


            dtJogo.GetDetail(__Parametros.CodJogo)
            dtAtleta.GetDetail(iCodAtletaEntrada)
            dtAT = New GALRANIA.Dados.csAtleta
            dtAT.GetDetail(iCodAtletaSaida)

            ' Checks the outgoing athlete's own actions. Any action in a higher etapa code, or at
            ' or after the chosen second in the same etapa, blocks the substitution. A card stored
            ' as ANT, INT or TER (7 to 9) is left out: it is not in a period, and a card there
            ' may follow the athlete's exit (as VerificaAptoAcaoAtleta lets it).
            Dim ultima = (From AJ In dtAcaoJogo.GetDetail Where AJ.CODJOGO = dtJogo.PKCODJOGO And AJ.CODATLETA = dtAT.PKCODATLETA And (AJ.NUMETAPA < 7 Or AJ.NUMETAPA > 9) Select AJ.NUMETAPA, AJ.QTDTEMPOJOGO).OrderBy(Function(b) b.NUMETAPA).ThenBy(Function(b) b.QTDTEMPOJOGO)

            For Each ut In ultima
                If ut.NUMETAPA > cmbEtapa.SelectedValue Then
                    MessageBox.Show("Não é possível continuar, por ter ocorrido uma substituição/cartão vermelho em um tempo de jogo que inviabiliza esta ação.", "Erro", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Return False
                End If

                ' In the selected etapa, an action at exactly the chosen second counts as
                ' blocking. Example: a substitution at minute 30 (1800) is refused when the
                ' outgoing athlete has an action stored at 1800 or later.
                If ut.NUMETAPA = cmbEtapa.SelectedValue Then
                    If ut.QTDTEMPOJOGO = iQtdSegundos Then
                        MessageBox.Show("Não é possível continuar, por ter ocorrido uma substituição/cartão vermelho em um tempo de jogo que inviabiliza esta ação.", "Erro", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Return False
                    End If
                    If ut.QTDTEMPOJOGO > iQtdSegundos Then
                        MessageBox.Show("Não é possível continuar, por ter ocorrido uma substituição/cartão vermelho em um tempo de jogo que inviabiliza esta ação.", "Erro", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Return False
                    End If
                End If
            Next

            ' Reads disqualification from the outgoing athlete's first lineup row in this game. If
            ' set, the substitution is refused whatever the time.
            Dim colDesq = (From EJ In dtEJ.GetDetail Where EJ.CODATLETA = dtAT.PKCODATLETA And EJ.CODJOGO = dtJogo.PKCODJOGO Select EJ.INDDESQUALIFICADO)
            If colDesq.Count > 0 Then
                bExpulso = colDesq(0)
            End If

            Dim iCodSub = (From SU In dtSU.GetDetail Where SU.CODATLETAENTRADA = dtAT.PKCODATLETA And SU.CODJOGO = dtJogo.PKCODJOGO And SU.CODATLETASAIDA <> 0 Select SU.PKCODSUBSTITUICAO).Count
            If iCodSub > 0 Then
                bTrocou = True
            End If

            If bExpulso Then
                MessageBox.Show("Não é possível continuar, por ter ocorrido uma substituição/cartão vermelho em um tempo de jogo que inviabiliza esta ação.", "Erro", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If
            Return True


        Catch ex As Exception
            Throw New Exception(If(ex.InnerException Is Nothing, ex.Message, ex.InnerException.Message))
        End Try
    End Function

    ''' <summary>
    ''' Routes to the check for the dialog's mode: the substitution check, or for an action, the
    ''' athlete check, or the professional check when iCodAtleta is 0. Any other mode returns True;
    ''' btnDefinir_Click checks time requests with VerificaTempo instead.
    ''' </summary>
    Private Function VerificaAtletaApto(ByVal iQtdSegundos As Integer) As Boolean
        Try
            Select Case Trim(sTipoAcao).ToLower
                Case "substituicao"
                    Return VerificaAptoSubstituicao(iQtdSegundos)
                Case "acao"
                    If iCodAtleta <> 0 Then
                        Return VerificaAptoAcaoAtleta(iQtdSegundos)
                    Else

                        Return VerificaAptoAcaoProfissional(iQtdSegundos)

                    End If
                Case Else
                    Return True
            End Select

        Catch ex As Exception
            Throw New Exception(If(ex.InnerException Is Nothing, ex.Message, ex.InnerException.Message))
        End Try
    End Function

    ''' <summary>
    ''' Saves the substitution record, then swaps the lineup flags: the incoming athlete's row gets
    ''' INDTITULAR True and the outgoing athlete's row gets False. The record is submitted first, so
    ''' an error while updating the lineup leaves it stored.
    ''' </summary>
    Private Sub Substituicao(ByVal iSegundos As Integer)
        Try
            Dim dtEJ As New GALRANIA.Dados.csEscalacaojogo
            Dim dtSU As New GALRANIA.Dados.csSubstituicao
            Dim dtJogo As New GALRANIA.Dados.csJogo

            dtJogo.GetDetail(__Parametros.CodJogo)

            ' LimpaVar resets the shared record object before the new substitution's fields are
            ' set and submitted.
            With dtSU
                .LimpaVar()
                .CODATLETAENTRADA = iCodAtletaEntrada
                .CODATLETASAIDA = iCodAtletaSaida
                .CODJOGO = dtJogo.PKCODJOGO
                ' INT is stored as etapa 0 rather than its combo value; VerificaAptoAcaoAtleta
                ' reads 0 as the interval.
                .NUMETAPA = IIf(cmbEtapa.Text = "INT", 0, cmbEtapa.SelectedValue)
                .DATCTRINCLUSAO = Date.Now
                .NOMCTRACESSO = __Parametros.NomAcesso
                .NOMCTRPROCESSO = "frmDefineTempo"
                ' The time is kept as Date.MinValue plus the seconds. Example: minute 25 gives
                ' 1500 seconds, stored as 00:25:00 on that base date.
                .DATTEMPOCORRIDO = Date.MinValue.AddSeconds(iSegundos)
                .DATTEMPOJOGO = Date.MinValue.AddSeconds(iSegundos)
                ' The score is copied as it stands when the substitution is saved.
                .QTDPONTOA = dtJogo.QTDPLACAREQUIPEA
                .QTDPONTOB = dtJogo.QTDPLACAREQUIPEB
                .Submit()
            End With

            ' Lineup rows are found by athlete and team through a filter string. Only the first
            ' row of each is changed, and a side with no row is skipped.
            Dim colEntrada = dtEJ.GetDetail("cod_atleta = " & iCodAtletaEntrada & " and cod_time = " & iCodTime)
            Dim colSaida = dtEJ.GetDetail("cod_atleta = " & iCodAtletaSaida & " and cod_time = " & iCodTime)
            If colEntrada.Count > 0 Then
                With dtEJ
                    .GetDetail(colEntrada(0).PKCODESCALACAOJOGO)
                    .INDTITULAR = True
                    .Submit()
                End With
            End If

            If colSaida.Count > 0 Then
                With dtEJ
                    .GetDetail(colSaida(0).PKCODESCALACAOJOGO)
                    .INDTITULAR = False
                    .Submit()
                End With
            End If

        Catch ex As Exception
            Throw New Exception(If(ex.InnerException Is Nothing, ex.Message, ex.InnerException.Message))
        End Try
    End Sub

    ''' <summary>
    ''' Allows one time request per team per etapa. Any stored request with this team and the
    ''' selected etapa value makes it show an information box and return False.
    ''' </summary>
    Private Function VerificaTempo() As Boolean
        Try
            Dim dtPT As New GALRANIA.Dados.csPedidotempo
            Dim dtPTs = (From PT In dtPT.GetDetail Where PT.CODTIME = iCodTime And PT.NUMETAPA = cmbEtapa.SelectedValue).OrderByDescending(Function(PT) PT.DATCTRINCLUSAO)
            If dtPTs.Count > 0 Then
                MessageBox.Show("Só é permitido um pedido por tempo", "Pedidos Esgotados", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return False
            Else
                Return True
            End If


        Catch ex As Exception
            Throw New Exception(If(ex.InnerException Is Nothing, ex.Message, ex.InnerException.Message))
        End Try
    End Function

    ''' <summary>
    ''' Saves a time request only when the game record was found, that is, when PKCODJOGO is
    ''' non-zero. iSegundos arrives as Object and is converted when passed to AddSeconds.
    ''' </summary>
    Private Sub PedidoTempo(ByVal iSegundos As Object)
        Try
            Dim dtPT As New GALRANIA.Dados.csPedidotempo
            Dim dtJogo As New GALRANIA.Dados.csJogo
            dtJogo.GetDetail(__Parametros.CodJogo)

            If dtJogo.PKCODJOGO <> 0 Then
                With dtPT
                    .LimpaVar()
                    .CODJOGO = __Parametros.CodJogo
                    .CODTIME = iCodTime
                    .NUMETAPA = cmbEtapa.SelectedValue
                    .QTDPLACAREQUIPEA = dtJogo.QTDPLACAREQUIPEA
                    .QTDPLACAREQUIPEB = dtJogo.QTDPLACAREQUIPEB
                    ' Here the time is based on the game date at midnight plus the seconds, not on
                    ' Date.MinValue as in Substituicao and Acao. Example: 600 seconds gives
                    ' 00:10:00 on the game's date.
                    .DATTEMPOJOGO = CDate(Format(dtJogo.DATJOGO, "yyyy-MM-dd 00:00:00")).AddSeconds(iSegundos)
                    .DATTEMPOCORRIDO = CDate(Format(dtJogo.DATJOGO, "yyyy-MM-dd 00:00:00")).AddSeconds(iSegundos)
                    .DATCTRINCLUSAO = Date.Now
                    .NOMCTRACESSO = __Parametros.NomAcesso
                    .NOMCTRPROCESSO = "PedidoTempo"
                    .Submit()
                End With
            End If


        Catch ex As Exception
            ' Unlike the checks, this handler adds the method name and Erl to the message and
            ' passes it through TrataErro before rethrowing.
            Throw New Exception(TrataErro(New Exception(ex.Message & " - PedidoTempo - linha: " & Erl)))
        End Try
    End Sub

    ''' <summary>
    ''' Stores the action for iCodFundamento and applies the side effects of its code. Goals raise
    ''' the scorer's tally and the score, codes 67 and 79 credit the other side, reds disqualify,
    ''' and a second yellow becomes a red. The score copied onto each new action is the one before
    ''' any increment made here.
    ''' </summary>
    Private Sub Acao(ByVal iSegundos As Integer)
        Try
            Dim dtEP As New GALRANIA.Dados.csEscalacaoprofissional
            Dim dtEJ As New GALRANIA.Dados.csEscalacaojogo
            Dim dtF As New GALRANIA.Dados.csFundamento
            Dim dtAJ As New GALRANIA.Dados.csAcaojogo
            Dim dtJogo As New GALRANIA.Dados.csJogo
            dtJogo.GetDetail(__Parametros.CodJogo)
            dtF.GetDetail(iCodFundamento)

            Dim iSeq As Integer

            ' NUMSEQUENCIA goes up in steps of 10 from the game's highest value. Example: existing
            ' 0, 10 and 20 give 30, and a game with no actions starts at 0.
            Dim qtd = (From AJ In dtAJ.GetDetail Where AJ.CODJOGO = dtJogo.PKCODJOGO Select AJ.NUMSEQUENCIA).Count
            If qtd <> 0 Then
                Dim iSeq1 = (From AJ In dtAJ.GetDetail Where AJ.CODJOGO = dtJogo.PKCODJOGO Select AJ.NUMSEQUENCIA).Max
                iSeq = (iSeq1) + 10
            Else
                iSeq = 0
            End If

            ' INDPONTO on the fundamento record picks the scoring branch. A scoring code outside
            ' the goal codes and 67/79 writes nothing.
            If dtF.INDPONTO Then


                If dtF.PKCODFUNDAMENTO = 68 Or dtF.PKCODFUNDAMENTO = 70 Or dtF.PKCODFUNDAMENTO = 71 Or dtF.PKCODFUNDAMENTO = 80 Or dtF.PKCODFUNDAMENTO = 82 Then '68: Pênalti 70: Normal 71: Falta
                    With dtAJ
                        .LimpaVar()
                        .CODJOGO = dtJogo.PKCODJOGO
                        .CODFUNDAMENTO = dtF.PKCODFUNDAMENTO
                        .CODATLETA = iCodAtleta
                        .CODPROFISSIONALFILIADO = iCodProfissional
                        .CODTIME = iCodTime
                        .DATCTRINCLUSAO = Date.Now
                        .NOMCTRACESSO = __Parametros.NomAcesso
                        .NOMCTRPROCESSO = "frmDefineTempo"
                        .NUMETAPA = cmbEtapa.SelectedValue
                        .NUMSEQUENCIA = iSeq
                        .DATTEMPOCORRIDO = Date.MinValue.AddSeconds(iSegundos)
                        .QTDTEMPOJOGO = iSegundos
                        .QTDPLACAREQUIPEA = dtJogo.QTDPLACAREQUIPEA
                        .QTDPLACAREQUIPEB = dtJogo.QTDPLACAREQUIPEB
                        .Submit()
                    End With

                    ' Only an athlete's goal changes the tallies. The athlete's first lineup row,
                    ' found by athlete alone, gets QTDPONTUACAO plus 1, and the side matching that
                    ' row's team gets the goal. A professional's goal is stored without touching
                    ' either.
                    If iCodAtleta <> 0 Then
                        Dim colEJ = dtEJ.GetDetail("cod_atleta = " & iCodAtleta)
                        If colEJ.Count > 0 Then
                            With dtEJ
                                .GetDetail(colEJ(0).PKCODESCALACAOJOGO)
                                .QTDPONTUACAO = .QTDPONTUACAO + 1
                                .Submit()
                            End With

                            With dtJogo
                                ' Team A is credited when the lineup row's team equals CODEQUIPEA;
                                ' any other team credits team B.
                                If dtEJ.CODTIME = .CODEQUIPEA Then
                                    .QTDPLACAREQUIPEA = .QTDPLACAREQUIPEA + 1
                                Else
                                    .QTDPLACAREQUIPEB = .QTDPLACAREQUIPEB + 1
                                End If

                                .Submit()
                            End With
                        End If
                    End If
                ElseIf dtF.PKCODFUNDAMENTO = 67 Or dtF.PKCODFUNDAMENTO = 79 Then
                    ' Codes 67 and 79 are stored for the acting team but add the point to the
                    ' opposite side: when team A acts, team B is credited, and the reverse.
                    With dtAJ
                        .LimpaVar()
                        .CODJOGO = dtJogo.PKCODJOGO
                        .CODFUNDAMENTO = dtF.PKCODFUNDAMENTO
                        .CODTIME = iCodTime
                        .CODATLETA = iCodAtleta
                        .DATCTRINCLUSAO = Date.Now
                        .NOMCTRACESSO = __Parametros.NomAcesso
                        .NOMCTRPROCESSO = "frmDefineTempo"
                        .NUMETAPA = cmbEtapa.SelectedValue
                        .NUMSEQUENCIA = iSeq
                        .DATTEMPOCORRIDO = Date.MinValue.AddSeconds(iSegundos)
                        .QTDPLACAREQUIPEA = dtJogo.QTDPLACAREQUIPEA
                        .QTDPLACAREQUIPEB = dtJogo.QTDPLACAREQUIPEB
                        .QTDTEMPOJOGO = iSegundos
                        .Submit()
                    End With

                    With dtJogo
                        If iCodTime = .CODEQUIPEA Then
                            .QTDPLACAREQUIPEB = .QTDPLACAREQUIPEB + 1
                        Else
                            .QTDPLACAREQUIPEA = .QTDPLACAREQUIPEA + 1
                        End If
                        .Submit()
                    End With
                End If
            Else

                'ACOES NAO RELACINADAS PONTO
                If dtF.PKCODFUNDAMENTO = 66 Or dtF.PKCODFUNDAMENTO = 78 Then
                    'cartao vermelho
                    With dtAJ
                        ' Red card (66 or 78). Only period rows get DATTEMPOCORRIDO, from the
                        ' typed minute; QTDTEMPOJOGO always takes iSegundos.
                        .LimpaVar()
                        .CODJOGO = dtJogo.PKCODJOGO
                        .CODFUNDAMENTO = dtF.PKCODFUNDAMENTO
                        .CODATLETA = iCodAtleta
                        .CODPROFISSIONALFILIADO = iCodProfissional
                        .CODTIME = iCodTime
                        .DATCTRINCLUSAO = Date.Now
                        .NOMCTRACESSO = __Parametros.NomAcesso
                        .NOMCTRPROCESSO = "frmDefineTempo"
                        ' The combo values of ANT, INT and TER depend on the number of periods, so
                        ' they are mapped to the fixed codes 7, 8 and 9 that the red-card checks
                        ' compare against.
                        .NUMETAPA = IIf(cmbEtapa.Text = "ANT", 7, IIf(cmbEtapa.Text = "INT", 8, IIf(cmbEtapa.Text = "TER", 9, cmbEtapa.SelectedValue)))
                        .NUMSEQUENCIA = iSeq
                        If cmbEtapa.Text <> "INT" And cmbEtapa.Text <> "ANT" And cmbEtapa.Text <> "TER" Then
                            .DATTEMPOCORRIDO = Date.MinValue.AddSeconds((CInt(txtMinuto.Text) * 60))
                        End If
                        .QTDPLACAREQUIPEA = dtJogo.QTDPLACAREQUIPEA
                        .QTDPLACAREQUIPEB = dtJogo.QTDPLACAREQUIPEB
                        ' The reason starts with a fixed line that marks a second-yellow red or a
                        ' direct red, followed by the typed text with single quotes turned into
                        ' double quotes.
                        If bApagaAmarelo Then
                            .DSCMOTIVO = "Vermelho em decorrência de 2º cartão amarelo." & vbCrLf & txtMotivo.Text.Replace("'", """")
                        Else
                            .DSCMOTIVO = "Vermelho direto." & vbCrLf & txtMotivo.Text.Replace("'", """")
                        End If

                        .QTDTEMPOJOGO = iSegundos
                        .Submit()
                    End With

                    ' Disqualifies the athlete's first lineup row, found by athlete alone, or,
                    ' when there is no athlete, the professional's first row. The checks later
                    ' read INDDESQUALIFICADO to find this red.
                    If iCodAtleta <> 0 Then
                        'desqualifica
                        Dim colEJ = dtEJ.GetDetail("cod_atleta = " & iCodAtleta)
                        If colEJ.Count > 0 Then
                            With dtEJ
                                .GetDetail(colEJ(0).PKCODESCALACAOJOGO)
                                .INDDESQUALIFICADO = True
                                .Submit()
                            End With
                        End If
                    Else
                        Dim colEP = dtEP.GetDetail("cod_profissional_filiado = " & iCodProfissional)
                        If colEP.Count > 0 Then
                            With dtEP
                                .GetDetail(colEP(0).PKCODESCALACAOPROFISSIONAL)
                                .INDDESQUALIFICADO = True
                                .Submit()
                            End With
                        End If
                    End If

                    If bApagaAmarelo Then 'caso seja o segundo amarelo, exclui o 1º amarelo
                        If iCodAtleta <> 0 Then
                            dtAJ.GetDetail((From AJ In dtAJ.GetDetail Where AJ.CODJOGO = dtJogo.PKCODJOGO And AJ.CODATLETA = iCodAtleta And (AJ.CODFUNDAMENTO = 65 Or AJ.CODFUNDAMENTO = 77))(0).PKCODACAOJOGO)
                            ' For federation code 10, the first yellow is kept but recoded to 85
                            ' with its reason prefixed. Otherwise it is deleted. With no yellow
                            ' stored, reading the first element fails and the Catch rethrows.
                            If __Parametros.CodFederacao = 10 Then
                                dtAJ.CODFUNDAMENTO = 85
                                dtAJ.DSCMOTIVO = "1º cartão amarelo." & vbCrLf & dtAJ.DSCMOTIVO
                                dtAJ.Submit()
                            Else
                                dtAJ.DeleteRecord()
                                dtAJ.Submit()
                            End If

                        ElseIf iCodProfissional <> 0 Then
                            ' A professional's first yellow is deleted in every case; the
                            ' federation rule applies only to athletes.
                            dtAJ.GetDetail((From AJ In dtAJ.GetDetail Where AJ.CODJOGO = dtJogo.PKCODJOGO And AJ.CODPROFISSIONALFILIADO = iCodProfissional And (AJ.CODFUNDAMENTO = 65 Or AJ.CODFUNDAMENTO = 77))(0).PKCODACAOJOGO)
                            dtAJ.DeleteRecord()
                            dtAJ.Submit()
                        End If
                    End If

                ElseIf dtF.PKCODFUNDAMENTO = 65 Or dtF.PKCODFUNDAMENTO = 77 Then
                    'cartao amarelo
                    With dtAJ
                        ' Yellow card: stored with the same etapa mapping as the red, and with the
                        ' reason taken from cmbMotivoAmarelo.
                        .LimpaVar()
                        .CODJOGO = dtJogo.PKCODJOGO
                        .CODFUNDAMENTO = dtF.PKCODFUNDAMENTO
                        .CODATLETA = iCodAtleta
                        .CODPROFISSIONALFILIADO = iCodProfissional
                        .CODTIME = iCodTime
                        .DATCTRINCLUSAO = Date.Now
                        .NOMCTRACESSO = __Parametros.NomAcesso
                        .NOMCTRPROCESSO = "frmDefineTempo"
                        .NUMETAPA = IIf(cmbEtapa.Text = "ANT", 7, IIf(cmbEtapa.Text = "INT", 8, IIf(cmbEtapa.Text = "TER", 9, cmbEtapa.SelectedValue)))
                        .NUMSEQUENCIA = iSeq
                        If cmbEtapa.Text <> "INT" And cmbEtapa.Text <> "ANT" And cmbEtapa.Text <> "TER" Then
                            .DATTEMPOCORRIDO = Date.MinValue.AddSeconds((CInt(txtMinuto.Text) * 60))
                        End If
                        .QTDPLACAREQUIPEA = dtJogo.QTDPLACAREQUIPEA
                        .QTDPLACAREQUIPEB = dtJogo.QTDPLACAREQUIPEB
                        .DSCMOTIVO = cmbMotivoAmarelo.SelectedValue.Replace("'", """")
                        .QTDTEMPOJOGO = iSegundos
                        .Submit()
                    End With


                    'vermelho por segundo amarelo
                    Dim colAJ = (From AJ In dtAJ.GetDetail() Where AJ.CODJOGO = dtJogo.PKCODJOGO And (iCodAtleta <> 0 And AJ.CODATLETA = iCodAtleta Or iCodProfissional <> 0 And AJ.CODPROFISSIONALFILIADO = iCodProfissional) And (AJ.CODFUNDAMENTO = 65 Or AJ.CODFUNDAMENTO = 77))
                    ' The count includes the yellow just saved. With exactly two, both are deleted
                    ' and their reasons are appended to txtMotivo under the second-yellow heading.
                    If colAJ.Count = 2 Then
                        txtMotivo.Text = "Vermelho em decorrência de 2º cartão amarelo."
                        dtAJ.GetDetail(colAJ(0).PKCODACAOJOGO)
                        txtMotivo.Text = txtMotivo.Text & vbCrLf & "-" & dtAJ.DSCMOTIVO
                        dtAJ.DeleteRecord()
                        dtAJ.Submit()

                        dtAJ.GetDetail(colAJ(1).PKCODACAOJOGO)
                        txtMotivo.Text = txtMotivo.Text & vbCrLf & "-" & dtAJ.DSCMOTIVO
                        dtAJ.DeleteRecord()
                        dtAJ.Submit()

                        ' The red code follows the parent form: 66 for frmInputFutebol, 78
                        ' otherwise.
                        If Not IsNothing(frmInput) Then
                            iCodFundamento = 66
                        Else
                            iCodFundamento = 78
                        End If

                        ' The recursive call stores the red one second after the yellow (minute 30
                        ' gives the yellow 1800 and the red 1801) with a fresh sequence number,
                        ' and disqualifies the person. With bApagaAmarelo still False here, its
                        ' reason is the direct-red line followed by the text built above.
                        Acao(iSegundos + 1)
                    End If


                ElseIf dtF.PKCODFUNDAMENTO = 83 Or dtF.PKCODFUNDAMENTO = 84 Then
                    ' Codes 83 and 84 use the same etapa mapping and change neither the score nor
                    ' the lineup.
                    With dtAJ
                        .LimpaVar()
                        .CODJOGO = dtJogo.PKCODJOGO
                        .CODFUNDAMENTO = dtF.PKCODFUNDAMENTO
                        .CODATLETA = iCodAtleta
                        .CODPROFISSIONALFILIADO = iCodProfissional
                        .CODTIME = iCodTime
                        .DATCTRINCLUSAO = Date.Now
                        .NOMCTRACESSO = __Parametros.NomAcesso
                        .NOMCTRPROCESSO = "frmDefineTempo"
                        .NUMETAPA = IIf(cmbEtapa.Text = "ANT", 7, IIf(cmbEtapa.Text = "INT", 8, IIf(cmbEtapa.Text = "TER", 9, cmbEtapa.SelectedValue)))
                        .NUMSEQUENCIA = iSeq
                        If cmbEtapa.Text <> "INT" And cmbEtapa.Text <> "ANT" And cmbEtapa.Text <> "TER" Then
                            .DATTEMPOCORRIDO = Date.MinValue.AddSeconds((CInt(txtMinuto.Text) * 60))
                        End If
                        .QTDPLACAREQUIPEA = dtJogo.QTDPLACAREQUIPEA
                        .QTDPLACAREQUIPEB = dtJogo.QTDPLACAREQUIPEB
                        .QTDTEMPOJOGO = iSegundos
                        .Submit()
                    End With
                End If
            End If


        Catch ex As Exception
            Throw New Exception(If(ex.InnerException Is Nothing, ex.Message, ex.InnerException.Message))
        End Try
    End Sub


    ''' <summary>
    ''' Fills three combos: yellow-card reasons from csMotivoamarelo, etapas from the competition's
    ''' QTDPERIODOS and QTDPRORROGACAO, and goal types by parent form. Load runs it first and may
    ''' then replace the etapa list for code 84.
    ''' </summary>
    Private Sub MontaCombo()
        Try
            Dim dtC As New GALRANIA.Dados.csCompeticao
            Dim dtJogo As New GALRANIA.Dados.csJogo
            Dim row As DataRow
            Dim dtMA As New GALRANIA.Dados.csMotivoamarelo
            Dim TableC As New DataTable
            With TableC.Columns
                .Add("nome", Type.GetType("System.String"))
                .Add("cod", Type.GetType("System.String"))
            End With

            ' Each reason's text is both shown and used as the value, so Acao stores the
            ' description itself.
            Dim dtMAs = (From MA In dtMA.GetDetail(String.Empty) Select MA.DSCMOTIVOAMARELO)

            For Each dsc In dtMAs
                row = TableC.NewRow
                row.Item("nome") = dsc
                row.Item("cod") = dsc
                TableC.Rows.Add(row)
            Next

            cmbMotivoAmarelo.DataSource = TableC
            cmbMotivoAmarelo.DisplayMember = "nome"
            cmbMotivoAmarelo.ValueMember = "cod"

            dtJogo.GetDetail(__Parametros.CodJogo)
            dtC.GetDetail(dtJogo.CODCOMPETICAO)


            Dim TableEtapa As New DataTable
            With TableEtapa.Columns
                .Add("nome", Type.GetType("System.String"))
                .Add("cod", Type.GetType("System.Int32"))
            End With

            ' For substitutions, T1 to Tn get codes 1 to n and INT gets n+1. Extra rows start at
            ' n+2 and run up to QTDPRORROGACAO, which acts as the last code rather than a count.
            ' Example: 2 periods with QTDPRORROGACAO 4 give T1=1, T2=2, INT=3 and one extra row
            ' coded 4.
            If sTipoAcao.ToLower.Trim = "substituicao" Then
                Dim t = 1
                For t1 = 1 To dtC.QTDPERIODOS
                    row = TableEtapa.NewRow
                    row.Item("nome") = "T" & t1
                    row.Item("cod") = t
                    TableEtapa.Rows.Add(row)
                    t = t + 1
                Next

                row = TableEtapa.NewRow
                row.Item("nome") = "INT"
                row.Item("cod") = t
                TableEtapa.Rows.Add(row)
                t = t + 1

                For e1 = t To dtC.QTDPRORROGACAO
                    row = TableEtapa.NewRow
                    row.Item("nome") = "E" & (e1 - TableEtapa.Rows.Count)
                    row.Item("cod") = e1
                    TableEtapa.Rows.Add(row)
                Next


                cmbEtapa.DataSource = TableEtapa
                cmbEtapa.DisplayMember = "nome"
                cmbEtapa.ValueMember = "cod"


            Else
                ' For actions, T1 to Tn get codes 1 to n. Cards add ANT, INT and TER with the next
                ' three codes, which are 3, 4 and 5 when there are 2 periods; Acao maps them to 7,
                ' 8 and 9 when saving.
                Dim iCodSeq As Integer = 1
                For t1 = 1 To dtC.QTDPERIODOS
                    row = TableEtapa.NewRow
                    row.Item("nome") = "T" & t1
                    row.Item("cod") = t1
                    TableEtapa.Rows.Add(row)
                    iCodSeq = iCodSeq + 1
                Next

                If (iCodFundamento = 66 Or iCodFundamento = 65 Or iCodFundamento = 77 Or iCodFundamento = 78) Then
                    row = TableEtapa.NewRow
                    row.Item("nome") = "ANT"
                    row.Item("cod") = iCodSeq
                    TableEtapa.Rows.Add(row)
                    iCodSeq = iCodSeq + 1

                    row = TableEtapa.NewRow
                    row.Item("nome") = "INT"
                    row.Item("cod") = iCodSeq
                    TableEtapa.Rows.Add(row)
                    iCodSeq = iCodSeq + 1

                    row = TableEtapa.NewRow
                    row.Item("nome") = "TER"
                    row.Item("cod") = iCodSeq
                    TableEtapa.Rows.Add(row)
                    iCodSeq = iCodSeq + 1
                End If

                ' Extra rows start one past the current row count and stop at QTDPRORROGACAO.
                ' Example: 2 periods plus the card rows (5 rows) with QTDPRORROGACAO 6 add one row
                ' coded 6. Without card rows, codes 3 to 6 are added.
                For e = TableEtapa.Rows.Count + 1 To dtC.QTDPRORROGACAO
                    row = TableEtapa.NewRow
                    row.Item("nome") = "E" & (e - TableEtapa.Rows.Count)
                    row.Item("cod") = e
                    TableEtapa.Rows.Add(row)
                Next

                cmbEtapa.DataSource = TableEtapa
                cmbEtapa.DisplayMember = "nome"
                cmbEtapa.ValueMember = "cod"

                Dim TableGol As New DataTable
                With TableGol.Columns
                    .Add("nome", Type.GetType("System.String"))
                    .Add("cod", Type.GetType("System.Int32"))
                End With

                ' Goal types depend on the parent: frmInputFutebol gets 70, 71 and 68, and any
                ' other parent gets 82 and 80.
                If Not IsNothing(frmInput) Then
                    row = TableGol.NewRow
                    row.Item("nome") = "Normal"
                    row.Item("cod") = 70
                    TableGol.Rows.Add(row)
                    row = TableGol.NewRow
                    row.Item("nome") = "Falta"
                    row.Item("cod") = 71
                    TableGol.Rows.Add(row)
                    row = TableGol.NewRow
                    row.Item("nome") = "Pênalti"
                    row.Item("cod") = 68
                Else
                    row = TableGol.NewRow
                    row.Item("nome") = "Normal"
                    row.Item("cod") = 82
                    TableGol.Rows.Add(row)
                    row = TableGol.NewRow
                    row.Item("nome") = "Shoot Out"
                    row.Item("cod") = 80
                End If

                ' Adds the last row built by whichever branch ran (68 or 80).
                TableGol.Rows.Add(row)

                cmbTipoGol.DataSource = TableGol
                cmbTipoGol.DisplayMember = "nome"
                cmbTipoGol.ValueMember = "cod"

            End If

        Catch ex As Exception
            Throw New Exception(If(ex.InnerException Is Nothing, ex.Message, ex.InnerException.Message))
        End Try
    End Sub

    ''' <summary>
    ''' Builds the combos, then fits the instruction text and panels to the mode. For actions it may
    ''' change iCodFundamento and bApagaAmarelo, or narrow the etapa list or close the dialog for
    ''' code 84. Errors are shown here, not rethrown.
    ''' </summary>
    Private Sub frmDefineTempo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            MontaCombo()


            Select Case Trim(sTipoAcao).ToLower
                Case "substituicao"
                    Dim dtator As New GALRANIA.Dados.csAtleta
                    Dim dtatou As New GALRANIA.Dados.csAtleta
                    dtator.GetDetail(iCodAtletaEntrada)
                    dtatou.GetDetail(iCodAtletaSaida)

                    lblInstrucao.Text = "Informe a etapa e o tempo em que ocorreu a substituição:" & vbCrLf & "Entra: " & dtator.NOMATLETA & vbCrLf & "Sai: " & dtatou.NOMATLETA

                Case "acao"
                    Dim dtF As New GALRANIA.Dados.csFundamento
                    dtF.GetDetail(iCodFundamento)
                    ' Capitalises only the first letter, so "ABC DEF" becomes "Abc def". An empty
                    ' name makes Substring throw, and the Catch shows that error.
                    Dim sFund As String = dtF.NOMFUNDAMENTO.ToUpper.Substring(0, 1) & dtF.NOMFUNDAMENTO.ToLower.Substring(1, dtF.NOMFUNDAMENTO.Length - 1)
                    lblInstrucao.Text = "Informe a etapa e o tempo em que ocorreu o " & sFund & "."
                    ' Fouls (INDFALTA) and codes 67 and 79 use the reason panel; other scoring
                    ' codes use the goal panel.
                    If dtF.INDFALTA Or iCodFundamento = 67 Or iCodFundamento = 79 Then

                        pnlGol.Visible = False
                        pnlMotivo.Visible = True

                        ' Codes 67 and 79 need no reason, so both the label and the text box are
                        ' hidden; btnDefinir_Click only asks for a reason in visible controls.
                        If iCodFundamento = 67 Or iCodFundamento = 79 Then
                            lblMotivo.Visible = False
                            txtMotivo.Visible = False
                        ElseIf iCodFundamento = 66 Or iCodFundamento = 78 Then 'Cartao vermelho
                            txtMotivo.Visible = True
                            cmbMotivoAmarelo.Visible = False

                        ElseIf iCodFundamento = 65 Or iCodFundamento = 77 Then
                            'Cartao amarelo
                            Dim dtAJ As New GALRANIA.Dados.csAcaojogo
                            ' Counts this person's yellows in the game. With exactly one, the
                            ' dialog becomes a red: the code switches to 66 or 78 by parent, free
                            ' text replaces the reason combo, and bApagaAmarelo tells Acao to
                            ' handle the first yellow. MontaCombo has already run with the yellow
                            ' code, but both colours get the same etapa rows.
                            Dim colAJ = (From AJ In dtAJ.GetDetail() Where AJ.CODJOGO = __Parametros.CodJogo And (iCodAtleta <> 0 And AJ.CODATLETA = iCodAtleta Or iCodProfissional <> 0 And AJ.CODPROFISSIONALFILIADO = iCodProfissional) And (AJ.CODFUNDAMENTO = 65 Or AJ.CODFUNDAMENTO = 77) Select AJ.PKCODACAOJOGO)
                            If colAJ.Count = 1 Then
                                lblInstrucao.Text = "Informe a etapa e o tempo em que ocorreu o 2º Amarelo, e por consequência o vermelho."
                                If Not IsNothing(frmInput) Then
                                    iCodFundamento = 66
                                Else
                                    iCodFundamento = 78
                                End If

                                txtMotivo.Visible = True
                                cmbMotivoAmarelo.Visible = False
                                bApagaAmarelo = True
                            Else
                                txtMotivo.Visible = False
                                cmbMotivoAmarelo.Visible = True
                            End If


                        ElseIf iCodFundamento = 83 Or iCodFundamento = 84 Then

                            Dim dtAJ As New GALRANIA.Dados.csAcaojogo
                            Dim row As DataRow
                            If iCodFundamento = 84 Then
                                Dim TableC As New DataTable
                                With TableC.Columns
                                    .Add("nome", Type.GetType("System.String"))
                                    .Add("cod", Type.GetType("System.Int32"))
                                End With
                                ' Counts this team's code 84 actions stored in etapa 1 and in etapa 2.
                                ' Five or more in one period leaves only the other period in the
                                ' combo. Five or more in both closes the dialog.
                                Dim iCod1Tempo As Integer = (From AJ In dtAJ.GetDetail Where AJ.CODFUNDAMENTO = 84 And AJ.CODTIME = iCodTime And AJ.NUMETAPA = 1 Select AJ.PKCODACAOJOGO).Count
                                Dim iCod2Tempo As Integer = (From AJ In dtAJ.GetDetail Where AJ.CODFUNDAMENTO = 84 And AJ.CODTIME = iCodTime And AJ.NUMETAPA = 2 Select AJ.PKCODACAOJOGO).Count
                                If iCod1Tempo >= 5 And iCod2Tempo >= 5 Then
                                    MessageBox.Show("Já foram cadastradas 5 faltas coletivas para este time no 1º e no 2º tempo. Por favor, informe o ShootOut.", "Aviso!", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                                    ' Closing during Load ends the dialog before any period can be
                                    ' chosen, so nothing is saved.
                                    Me.Close()
                                ElseIf iCod1Tempo >= 5 Then
                                    MessageBox.Show("Já foram cadastradas 5 faltas coletivas para este time no 1º tempo. Só será possível cadastrar a falta no 2º tempo. Se tratar de uma falta do 1º tempo informe o ShootOut.", "Aviso!", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                                    row = TableC.NewRow
                                    row.Item("nome") = "T2"
                                    row.Item("cod") = 2
                                    TableC.Rows.Add(row)

                                    cmbEtapa.DataSource = TableC
                                    cmbEtapa.DisplayMember = "nome"
                                    cmbEtapa.ValueMember = "cod"

                                ElseIf iCod2Tempo >= 5 Then
                                    MessageBox.Show("Já foram cadastradas 5 faltas coletivas para este time no 2º tempo. Só será possível cadastrar a falta no 1º tempo. Se tratar de uma falta do 2º tempo informe o ShootOut.", "Aviso!", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                                    row = TableC.NewRow
                                    row.Item("nome") = "T1"
                                    row.Item("cod") = 1
                                    TableC.Rows.Add(row)

                                    cmbEtapa.DataSource = TableC
                                    cmbEtapa.DisplayMember = "nome"
                                    cmbEtapa.ValueMember = "cod"
                                End If

                            End If
                            lblMotivo.Visible = False
                        End If
                    ElseIf dtF.INDPONTO Then 'gol
                        pnlGol.Visible = True
                        pnlMotivo.Visible = False
                    End If

                ' Time requests need no reason, so its label is hidden; the one-request rule is
                ' enforced by VerificaTempo when saving.
                Case "tempo"
                    lblInstrucao.Text = "Informe a etapa e o tempo em que ocorreu o Pedido de Tempo. " & vbCrLf & " Lembre-se que só é permitido um pedido por tempo."
                    lblMotivo.Visible = False
            End Select

        Catch ex As Exception
            MessageBox.Show(TrataErro(New Exception(ex.Message & " - frmDefineTempo_Load - linha: " & Erl)))
        End Try
    End Sub


    ''' <summary>
    ''' Validates the form, converts the minute to seconds, runs the check for the mode and saves
    ''' only if it passes. Any refusal exits without reloading the parent or closing.
    ''' </summary>
    Private Sub btnDefinir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDefinir.Click
        Try
            ' An empty minute is accepted only for ANT, INT or TER. The reason checks sit in the
            ' ElseIf, so they run only when a minute was typed.
            If txtMinuto.Text = String.Empty Then
                If cmbEtapa.Text <> "INT" And cmbEtapa.Text <> "ANT" And cmbEtapa.Text <> "TER" Then
                    MessageBox.Show("Informe o tempo da ação.", "Tempo", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Sub
                End If

            ElseIf (txtMotivo.Visible = True And txtMotivo.Text = String.Empty) Or (cmbMotivoAmarelo.Visible And cmbMotivoAmarelo.SelectedValue = String.Empty) Then
                MessageBox.Show("Preencha todas as informações.", "Complete o Formulário", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
            ' Minutes become seconds, and an empty box counts as 0. Example: "12" gives 720. Text
            ' that CInt cannot read raises an error that the Catch shows.
            Dim iSegundos As Integer = CInt(IIf(txtMinuto.Text = String.Empty, 0, txtMinuto.Text)) * 60
            Select Case Trim(sTipoAcao).ToLower
                Case "substituicao"
                    If VerificaAtletaApto(iSegundos) Then
                        Substituicao(iSegundos)
                    Else
                        Exit Sub
                    End If

                Case "acao"
                    ' With the goal panel shown, the chosen goal type replaces iCodFundamento
                    ' before the check and the save.
                    If pnlGol.Visible Then
                        iCodFundamento = cmbTipoGol.SelectedValue
                    End If
                    If VerificaAtletaApto(iSegundos) Then
                        Acao(iSegundos)
                    Else
                        Exit Sub
                    End If

                Case "tempo"
                    If VerificaTempo() Then
                        PedidoTempo(iSegundos)
                    Else
                        Exit Sub
                    End If

            End Select

            ' Reloads whichever parent opened the dialog. The time-request constructor sets only
            ' frmInputFut7, so that mode takes the Else branch.
            If Not IsNothing(frmInput) Then
                CType(frmInput, frmInputFutebol).limparGrids()
                CType(frmInput, frmInputFutebol).carregarJogo()
            Else
                frmInputFut7.limparGrids()
                frmInputFut7.carregarJogo()
            End If

            Me.Close()

        Catch ex As Exception
            MessageBox.Show(TrataErro(New Exception(ex.Message & " - btnDefinir_Click - linha: " & Erl)))
        End Try
    End Sub


    ''' <summary>
    ''' Cancel clears the parent's grids without reloading the game, then closes.
    ''' </summary>
    Private Sub btnCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelar.Click
        Try

            If Not IsNothing(frmInput) Then
                CType(frmInput, frmInputFutebol).limparGrids()
            Else
                CType(frmInputFut7, frmInputFutebol7).limparGrids()
            End If
            Me.Close()
        Catch ex As Exception
            MessageBox.Show(TrataErro(New Exception(ex.Message & " - btnCancelar_Click - linha: " & Erl)))
        End Try
    End Sub

#Region "Restrição de Texto"

    ''' <summary>
    ''' Marks any key handled, so it is not entered, unless it is a control key, a digit or a
    ''' period.
    ''' </summary>
    Private Sub txtSegundo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If Not (Char.IsControl(e.KeyChar)) And Not (Char.IsDigit(e.KeyChar)) And (e.KeyChar <> ".") Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Same key filter as txtSegundo_KeyPress.
    ''' </summary>
    Private Sub txtAcrescimos1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If Not (Char.IsControl(e.KeyChar)) And Not (Char.IsDigit(e.KeyChar)) And (e.KeyChar <> ".") Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Same key filter as txtSegundo_KeyPress.
    ''' </summary>
    Private Sub txtAcrescimos2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If Not (Char.IsControl(e.KeyChar)) And Not (Char.IsDigit(e.KeyChar)) And (e.KeyChar <> ".") Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Same key filter as txtSegundo_KeyPress.
    ''' </summary>
    Private Sub txtAcrescimos3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If Not (Char.IsControl(e.KeyChar)) And Not (Char.IsDigit(e.KeyChar)) And (e.KeyChar <> ".") Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Same key filter as txtSegundo_KeyPress.
    ''' </summary>
    Private Sub txtAcrescimos4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If Not (Char.IsControl(e.KeyChar)) And Not (Char.IsDigit(e.KeyChar)) And (e.KeyChar <> ".") Then
            e.Handled = True
        End If
    End Sub

#End Region


    ''' <summary>
    ''' Action mode. When frm is not Nothing it is preferred over frmFut7, both for the red-card
    ''' code and for the form reloaded after saving. An athlete code of 0 makes the action belong to
    ''' the professional.
    ''' </summary>
    Public Sub New(ByVal frm As frmInputFutebol, ByVal frmFut7 As frmInputFutebol7, ByVal codTime As Integer, ByVal iCod As Integer, ByVal codAtleta As Integer, ByVal codProfissional As Integer)
        InitializeComponent()
        sTipoAcao = "acao"
        frmInput = frm
        frmInputFut7 = frmFut7
        iCodTime = codTime
        iCodFundamento = iCod
        ' Zero codes are not copied, leaving those fields at their default of 0.
        If codAtleta <> 0 Then
            iCodAtleta = codAtleta
        End If
        If codProfissional <> 0 Then
            iCodProfissional = codProfissional
        End If
    End Sub

    ''' <summary>
    ''' Substitution mode: codEntrada comes on and codSaida goes off for team codTime.
    ''' </summary>
    Public Sub New(ByVal frm As frmInputFutebol, ByVal frmFut7 As frmInputFutebol7, ByVal codTime As Integer, ByVal codEntrada As Integer, ByVal codSaida As Integer)
        InitializeComponent()
        sTipoAcao = "substituicao"
        frmInput = frm
        frmInputFut7 = frmFut7
        iCodTime = codTime
        iCodAtletaEntrada = codEntrada
        iCodAtletaSaida = codSaida
    End Sub

    ''' <summary>
    ''' Time-request mode: only a frmInputFutebol7 parent can be passed, so frmInput stays Nothing.
    ''' </summary>
    Public Sub New(ByVal frmFut7 As frmInputFutebol7, ByVal codTime As Integer)
        InitializeComponent()
        sTipoAcao = "tempo"
        frmInputFut7 = frmFut7
        iCodTime = codTime
    End Sub

End Class
