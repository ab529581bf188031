' Handles the start button of the match list. On first start it checks the teams, the officials
' and the coach validation, writes the opening substitutions and the captain history, and then
' opens the scoring form for the match's sport. On any other caption it only reopens that form.
' Both paths read the current match and sport from __Parametros, so those must already be set for
' the selected match. GetDetail with a filter string returns a list of rows, while GetDetail with
' a code loads the object's own fields. Every path that opens a scoring form makes it an MDI child
' of this form's parent and then closes this form.
Imports GALRANIA.Dados
Imports GALRANIA.Tools.Properties

Partial Public Class frmListarJogos
    Inherits System.Windows.Forms.Form

    Private Sub btnIniciarJogo_Click(sender As System.Object, e As System.EventArgs) Handles btnIniciarJogo.Click
        Try
            ' The button caption selects the mode. Only the exact text "Iniciar Jogo" runs the
            ' checks and the initial writes. Any other caption goes straight to reopening the
            ' scoring form, skipping validation and writing nothing new.
            If btnIniciarJogo.Text = "Iniciar Jogo" Then

                ' VerificaTime runs on the home grid first and then on the visitor grid. A False
                ' result from either one stops the start before anything is written.
                If Not VerificaTime(dgvProfissionaisCasa) Then Exit Sub
                If Not VerificaTime(dgvProfissionaisVisitante) Then Exit Sub

                'Confere se o jogo tem mesário e árbitro
                Dim objEscala As New csEscalaArbitragem
                ' The filter is built by joining the match code onto the text. When the match has
                ' no arbitration scale, the whole officials check below is skipped and no warning
                ' is shown.
                Dim lstEscala = objEscala.GetDetail("cod_jogo = " & __Parametros.CodJogo)
                Dim obm As New csModalidadeesportiva
                obm.GetDetail(__Parametros.CodModalidade)
                If lstEscala.Count > 0 Then
                    Dim lu As New csEscalaoficial
                    Dim objFuncao As New csFuncaooficial
                    Dim ofc As New csOficial

                    Dim ilaco As Integer = 0
                    ' Scale rows are counted only when they join to an official function. Every
                    ' official on this match's scale counts, while rows with no scale count for
                    ' every match.
                    Dim i As Integer = (From EO In lu.GetDetail(String.Empty) Join FO In objFuncao.GetDetail(String.Empty)
                     On EO.CODFUNCAOOFICIAL Equals FO.PKCODFUNCAOOFICIAL
                     Where (EO.CODESCALAARBITRAGEM = lstEscala(0).PKCODESCALAARBITRAGEM) _
                        OrElse (EO.CODESCALAARBITRAGEM = 0)
                     Select EO, FO).Count

                    ilaco = i
                    ' A minimum of zero means the count is compared against the maximum instead.
                    ' For example, with a maximum of 4 and 3 officials counted, the user is asked
                    ' whether to continue, and No cancels the start. Either warning can be passed
                    ' by answering Yes.
                    If obm.QTDMINOFICIAIS = 0 Then
                        If ilaco < obm.QTDMAXOFICIAIS Then
                            If MessageBox.Show("A escala de oficiais não atingiu o número máximo. Deseja continuar?.", "Oficiais incompletos", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.No Then
                                Exit Sub
                            End If
                        End If
                    Else
                        If ilaco < obm.QTDMINOFICIAIS Then
                            If MessageBox.Show("A escala de oficiais está abaixo do mínimo. Deseja continuar?.", "Oficiais incompletos", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.No Then
                                Exit Sub
                            End If
                        End If
                    End If

                End If

                'Verifica se a súmula foi validada pelos técnicos
                Dim bjogo As List(Of csJogoFields)
                Dim clsJogo As New csJogo
                ' Coach validation needs both team validation user columns to be non-null and
                ' non-zero for this match. Only a result of exactly one row lets the start go on;
                ' any other count shows the not-validated error at the end.
                bjogo = clsJogo.GetDetail("cod_usuario_validacao_equipe_a not in(0) and cod_usuario_validacao_equipe_b not in(0) and cod_usuario_validacao_equipe_a is not null and cod_usuario_validacao_equipe_b is not null and cod_jogo = " & __Parametros.CodJogo)
                Dim j As Integer = 0

                If bjogo.Count = 1 Then
                    ' The buttons are disabled before any record is written.
                    desabilitarbotoes()

                    'Primeira substituição já no início do jogo
                    Dim bsubs As New csSubstituicao
                    ' Rows are read by the index j, which advances once per iteration so it stays
                    ' in step with the For Each. It is reset to 0 before the visitor loop.
                    For Each CasaRow As Object In dgvProfissionaisCasa.Rows
                        ' Column 4 of the bound row decides whether an entry record is created,
                        ' with DBNull treated as False. Column 0 supplies the athlete code.
                        If IIf(IIf(IsDBNull(CType(dgvProfissionaisCasa.Rows(j).DataBoundItem, DataRowView).Item(4)) = True, False, CType(dgvProfissionaisCasa.Rows(j).DataBoundItem, DataRowView).Item(4)), 1, 0) Then
                            ' The same csSubstituicao instance is reused for every row, so
                            ' LimpaVar clears it before each new record is filled and submitted.
                            bsubs.LimpaVar()
                            With bsubs
                                .CODJOGO = __Parametros.CodJogo
                                .CODATLETAENTRADA = CType(dgvProfissionaisCasa.Rows(j).DataBoundItem, DataRowView).Item(0).ToString
                                .NUMETAPA = 1
                                .QTDTEMPOJOGADO = 0
                                .DATCTRINCLUSAO = Date.Now
                                .NOMCTRACESSO = "ESUMULA"
                                .NOMCTRPROCESSO = "ESUMULA"
                                ' The text is today's date followed by the period length in
                                ' minutes. An iTempoPeriodo of 1200 gives 20, written as
                                ' "00:20:00". An iTempoPeriodo of 300 gives 5, which is one
                                ' character long and is padded to "00:05:00".
                                .DATTEMPOJOGO = Format(Date.Today, "yyyy-MM-dd") & " 00:" & IIf((__Parametros.iTempoPeriodo / 60).ToString.Length = 1, "0" & __Parametros.iTempoPeriodo / 60, __Parametros.iTempoPeriodo / 60) & ":00"
                                .Submit()
                            End With
                        End If
                        j += 1
                    Next

                    j = 0
                    For Each VisitanteRow As Object In dgvProfissionaisVisitante.Rows
                        ' Same rule as the home grid: a true column 4 produces a stage 1 entry
                        ' record with zero time played.
                        If IIf(IIf(IsDBNull(CType(dgvProfissionaisVisitante.Rows(j).DataBoundItem, DataRowView).Item(4)) = True, False, CType(dgvProfissionaisVisitante.Rows(j).DataBoundItem, DataRowView).Item(4)), 1, 0) Then
                            bsubs.LimpaVar()
                            With bsubs
                                .CODJOGO = __Parametros.CodJogo
                                .CODATLETAENTRADA = CType(dgvProfissionaisVisitante.Rows(j).DataBoundItem, DataRowView).Item(0).ToString
                                .NUMETAPA = 1
                                .QTDTEMPOJOGADO = 0
                                .DATCTRINCLUSAO = Date.Now
                                .NOMCTRACESSO = "ESUMULA"
                                .NOMCTRPROCESSO = "ESUMULA"
                                .DATTEMPOJOGO = Format(Date.Today, "yyyy-MM-dd") & " 00:" & IIf((__Parametros.iTempoPeriodo / 60).ToString.Length = 1, "0" & __Parametros.iTempoPeriodo / 60, __Parametros.iTempoPeriodo / 60) & ":00"
                                .Submit()
                            End With
                        End If

                        j += 1
                    Next

                    'Verifica os capitães desse jogo
                    Dim ocsEsc As New csEscalacaojogo
                    ' All escalation rows are fetched with an empty filter and narrowed in memory
                    ' to this match's captains. Each result keeps only the escalation key and the
                    ' team.
                    Dim bescalacao = (From EJ In ocsEsc.GetDetail(String.Empty) Where EJ.INDCAPITAO And EJ.CODJOGO = __Parametros.CodJogo
                         Select New With {Key .PKCODESCALACAOJOGO = EJ.PKCODESCALACAOJOGO, Key .CODTIME = EJ.CODTIME})

                    'Salva o capitão no histórico
                    Dim bcap As New csHistoricocapitao
                    ' Each captain found gets one history row, tagged with the current access name
                    ' and with frmAlteracaoCapitao as the process.
                    For Each Esc In bescalacao
                        bcap.LimpaVar()
                        With bcap
                            .CODESCALACAOJOGO = Esc.PKCODESCALACAOJOGO
                            .DATCTRINCLUSAO = Date.Now
                            .NOMCTRACESSO = __Parametros.NomAcesso
                            .NOMCTRPROCESSO = "frmAlteracaoCapitao"
                            .Submit()
                        End With
                    Next


                    ' The sport name must match one of these exact uppercase strings. With no
                    ' match, nothing opens and this form stays open with its buttons already
                    ' disabled.
                    Dim obmEsp As New csModalidadeesportiva
                    obmEsp.GetDetail(__Parametros.CodModalidade)
                    If obmEsp.NOMMODALIDADEESPORTIVA = "HANDEBOL" Then
                        Dim frmHandebol As New frmInputHdb
                        frmHandebol.MdiParent = Me.ParentForm
                        frmHandebol.Show()
                        Me.Close()

                    ElseIf obmEsp.NOMMODALIDADEESPORTIVA = "FUTSAL" Then
                        Dim frmBasquete As New frmInputFutsal
                        frmBasquete.MdiParent = Me.ParentForm
                        frmBasquete.Show()
                        Me.Close()

                    ElseIf obmEsp.NOMMODALIDADEESPORTIVA = "VOLEIBOL" Then
                        ' On first start, volleyball always goes to frmCorVolei rather than to a
                        ' scoring form.
                        Dim frmVolei As New frmCorVolei
                        frmVolei.MdiParent = Me.ParentForm
                        frmVolei.Show()
                        Me.Close()

                    ElseIf obmEsp.NOMMODALIDADEESPORTIVA = "BASQUETEBOL" Then
                        Dim frmBasquete As New frmInputBasquete
                        frmBasquete.MdiParent = Me.ParentForm
                        frmBasquete.Show()
                        Me.Close()

                    ElseIf obmEsp.NOMMODALIDADEESPORTIVA = "FUTEBOL" Then
                        Dim frmFutebol As frmInputFutebol
                        With clsJogo
                            ' For both football variants the match row is loaded into clsJogo
                            ' itself. Both scores are then set to zero and submitted before the
                            ' form opens, so scoring starts from 0 x 0.
                            .GetDetail(__Parametros.CodJogo)
                            .QTDPLACAREQUIPEA = 0
                            .QTDPLACAREQUIPEB = 0
                            .Submit()
                        End With

                        frmFutebol = New frmInputFutebol
                        frmFutebol.MdiParent = Me.ParentForm
                        frmFutebol.Show()
                        ' The new form's grids are cleared after it is shown and before this form
                        ' closes.
                        frmFutebol.limparGrids()
                        Me.Close()

                    ElseIf obmEsp.NOMMODALIDADEESPORTIVA = "FUTEBOL 7" Then
                        Dim frmFutebol As frmInputFutebol7
                        With clsJogo
                            .GetDetail(__Parametros.CodJogo)
                            .QTDPLACAREQUIPEA = 0
                            .QTDPLACAREQUIPEB = 0
                            .Submit()
                        End With
                        frmFutebol = New frmInputFutebol7
                        frmFutebol.MdiParent = Me.ParentForm
                        frmFutebol.Show()
                        frmFutebol.limparGrids()
                        Me.Close()
                    End If

                Else
                    MessageBox.Show("A súmula não está validada pelos técnicos de ambas equipes.", "Não validada", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If

            Else
                ' Reopen path: the sport is looked up again and the matching form opens without
                ' any checks or writes. Volleyball is the exception, since it depends on saved
                ' colours.
                Dim obmEsp As New csModalidadeesportiva
                obmEsp.GetDetail(__Parametros.CodModalidade)
                If obmEsp.NOMMODALIDADEESPORTIVA = "HANDEBOL" Then
                    Dim frmHandebol As New frmInputHdb
                    frmHandebol.MdiParent = Me.ParentForm
                    frmHandebol.Show()
                    Me.Close()
                ElseIf obmEsp.NOMMODALIDADEESPORTIVA = "FUTSAL" Then
                    Dim frmBasquete As New frmInputFutsal
                    frmBasquete.MdiParent = Me.ParentForm
                    frmBasquete.Show()
                    Me.Close()
                ElseIf obmEsp.NOMMODALIDADEESPORTIVA = "VOLEIBOL" Then
                    Dim postxml As New csJogo
                    postxml.GetDetail(__Parametros.CodJogo)
                    Dim CorA As String = String.Empty
                    Dim CorB As String = String.Empty
                    Dim CorAL As String = String.Empty
                    Dim CorBL As String = String.Empty
                    ' xmlCor is called with each combination of its two flags. The first flag is
                    ' True for CorA and CorAL, and the second is True for CorAL and CorBL.
                    CorA = xmlCor(True, False)
                    CorB = xmlCor(False, False)
                    CorAL = xmlCor(True, True)
                    CorBL = xmlCor(False, True)

                    ' Only CorA and CorB decide the branch; CorAL and CorBL are passed to
                    ' frmInputVlb even if empty. Without both main colours the user is sent to
                    ' frmCorVolei, as on first start.
                    If CorA <> String.Empty And CorB <> String.Empty Then 'Caso ja exista a configuração com as cores das equipes
                        Dim frmVolei As New frmInputVlb(CorA, CorB, CorAL, CorBL)
                        frmVolei.MdiParent = Me.ParentForm
                        frmVolei.Show()
                        Me.Close()
                    Else
                        Dim frmVolei As New frmCorVolei
                        frmVolei.MdiParent = Me.ParentForm
                        frmVolei.Show()
                        Me.Close()
                    End If
                ElseIf obmEsp.NOMMODALIDADEESPORTIVA = "BASQUETEBOL" Then
                    Dim frmBasquete As New frmInputBasquete
                    frmBasquete.MdiParent = Me.ParentForm
                    frmBasquete.Show()
                    Me.Close()
                ElseIf obmEsp.NOMMODALIDADEESPORTIVA = "FUTEBOL" Then
                    Dim frmFutebol As New frmInputFutebol
                    frmFutebol.MdiParent = Me.ParentForm
                    frmFutebol.Show()
                    frmFutebol.limparGrids()
                    Me.Close()
                ElseIf obmEsp.NOMMODALIDADEESPORTIVA = "FUTEBOL 7" Then
                    Dim frmFutebol As New frmInputFutebol7
                    frmFutebol.MdiParent = Me.ParentForm
                    frmFutebol.Show()
                    frmFutebol.limparGrids()
                    Me.Close()
                End If
            End If
        Catch ex As Exception
            ' Every exception in the handler ends here. Only its message, extended with fixed text
            ' and Erl, is passed to TrataErro and shown. Any records already submitted stay in
            ' place.
            MessageBox.Show(TrataErro(New Exception(ex.Message & " - btnCarregarJogo_Click - linha: " & Erl)))
        End Try

    End Sub
End Class
