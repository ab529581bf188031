' Records the finishing data of a football match: the start and end times, team entry times, added
' time and delays of each period, after checking the user's login and whether that user may enter
' it. On load the form reads the current match (__Parametros.CodJogo) and its competition, shows
' the extra-time panel when the competition has extra time, and fills the boxes from stored stages
' through MostraReg. On insert it checks the fields, finds the user within the match's federation
' or confederation, checks the password and the user's official function, then deletes every
' stored stage of the match and writes two or four new ones. Last, it saves the reason for added
' time and the finishing moment on the match and calls finalizarJogo on whichever calling form was
' given.
Imports GALRANIA
Imports GALRANIA.Tools
Public Class frmFimJogo
    ''' <summary>
    ''' Calling forms that are told when the match is finished; either one may be Nothing, and each
    ''' is only called when it is set.
    ''' </summary>
    Dim frmInput As frmInputFutebol
    Dim frmInputFut7 As frmInputFutebol7


    ''' <summary>
    ''' Receives the calling form, of either match type, so btnInserir_Click can call its
    ''' finalizarJogo; callers pass Nothing for the type they are not.
    ''' </summary>
    Public Sub New(ByVal frm As frmInputFutebol, ByVal frmFut7 As frmInputFutebol7)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        frmInput = frm
        frmInputFut7 = frmFut7
    End Sub

    Private Sub btnCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelar.Click
        ' On Yes the form closes without saving; on No it runs the load routine again, which reads
        ' the stored record and writes the saved stage values back over the boxes of any stage
        ' that has a stored record.
        If MessageBox.Show("Deseja realmente cancelar essa operação?", "Cancelar Operação", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
            Me.Close()
        Else : Call frmFimJogo_Load(Nothing, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Rewrites txtLogin in place before it is joined into the user query: the text is lowercased,
    ''' the listed keywords and characters are removed, and single quotes are doubled. For example,
    ''' "Select1" becomes "1" and "o'neil" becomes "o''neil". The boxes change visibly, and the
    ''' lookup is made with the lowercased name.
    ''' </summary>
    Private Sub ValidateInput()
        Try


            txtLogin.Text = Replace(LCase(txtLogin.Text), "drop", String.Empty)
            txtLogin.Text = Replace(LCase(txtLogin.Text), "select", String.Empty)
            txtLogin.Text = Replace(LCase(txtLogin.Text), "--", String.Empty)
            txtLogin.Text = Replace(LCase(txtLogin.Text), ";", String.Empty)
            txtLogin.Text = Replace(LCase(txtLogin.Text), "insert", String.Empty)
            txtLogin.Text = Replace(LCase(txtLogin.Text), "update", String.Empty)
            txtLogin.Text = Replace(LCase(txtLogin.Text), "xp_", String.Empty)
            txtLogin.Text = Replace(LCase(txtLogin.Text), "'", "''")
        Catch ex As Exception
            ' Errors are wrapped with the method name and rethrown, so the message is shown by the
            ' Catch of btnInserir_Click.
            Throw New Exception(GALRANIA.Tools.Properties.TrataErro(New Exception(ex.Message & " - ValidateInput - linha: " & Erl())))
        End Try
    End Sub

    ''' <summary>
    ''' Ordered steps: required-field checks, login rewrite, user lookup, password check, permission
    ''' check, stage replacement, match update, and notifying the caller. Each failed check shows a
    ''' message and stops before anything is written.
    ''' </summary>
    Private Sub btnInserir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInserir.Click
        Try
            If txtLogin.Text = String.Empty Then
                MessageBox.Show("Digite seu nome de usuário", "Mensagem", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtLogin.Focus()
                Exit Sub
            ElseIf txtSenha.Text = String.Empty Then
                MessageBox.Show("Digite sua senha.", "Mensagem", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtSenha.Focus()
                Exit Sub
            ElseIf (txtHrInicio1.Text.Replace(":", "").Trim() = String.Empty Or txtHrTermino1.Text.Replace(":", "").Trim() = String.Empty Or _
                    txtEntradaMandante1.Text.Replace(":", "").Trim() = String.Empty Or txtEntradaVisitante1.Text.Replace(":", "").Trim() = String.Empty) Then
                MessageBox.Show("Complete o Formulário antes de continuar.", "Mensagem", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            ElseIf (txtHrInicio2.Text.Replace(":", "").Trim() = String.Empty Or txtHrTermino2.Text.Replace(":", "").Trim() = String.Empty Or _
                    txtEntradaMandante2.Text.Replace(":", "").Trim() = String.Empty Or txtEntradaVisitante2.Text.Replace(":", "").Trim() = String.Empty) Then
                MessageBox.Show("Complete o Formulário antes de continuar.", "Mensagem", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            ElseIf pnlProrrogacao.Visible Then : If (txtHrInicio3.Text.Replace(":", "").Trim() = String.Empty Or txtHrTermino3.Text.Replace(":", "").Trim() = String.Empty Or _
                    txtHrInicio4.Text.Replace(":", "").Trim() = String.Empty Or txtHrTermino4.Text.Replace(":", "").Trim() = String.Empty) Then
                    MessageBox.Show("Complete o Formulário antes de continuar.", "Mensagem", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If
            End If


            ValidateInput()
            Dim cos As New GALRANIA.Security
            Dim cou As New GALRANIA.Dados.csUsuario
            Dim igp = New GALRANIA.Dados.csJogo
            Dim lstUsuario As List(Of GALRANIA.Dados.csUsuarioFields)
            igp.GetDetail(__Parametros.CodJogo)

            Dim strFiltro As String = String.Empty
            ' Federation takes precedence over confederation. When both codes are 0, no filter is
            ' added, and the login is searched across all users.
            If igp.CODFEDERACAO <> 0 Then
                strFiltro = " and cod_federacao = " & igp.CODFEDERACAO
            ElseIf igp.CODCONFEDERACAO <> 0 Then
                strFiltro = " and cod_confederacao = " & igp.CODCONFEDERACAO
            End If

            cou.LimpaVar()
            ' Only the first user returned is used below; an empty list ends with the same message
            ' as a wrong password.
            lstUsuario = cou.GetDetail("Nom_Acesso = '" & txtLogin.Text & "'" & strFiltro)

30:         If lstUsuario.Count = 0 Then
40:             MessageBox.Show("Usuário não encontrado/Senha Incorreta.", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtLogin.Text = String.Empty
                txtSenha.Text = String.Empty
                txtLogin.Focus()
50:             Exit Sub
            Else
                Dim semente As String = GetSenhaMestra()

                ' The password is accepted if it matches the decrypted stored password of the
                ' first user found, or the string returned by GetSenhaMestra.
                If (txtSenha.Text <> cos.DecryptString(lstUsuario(0).DSCSENHA)) And (txtSenha.Text <> semente) Then
                    MessageBox.Show("Usuário não encontrado/Senha Incorreta.", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    txtLogin.Text = String.Empty
                    txtSenha.Text = String.Empty
                    txtLogin.Focus()
                    Exit Sub

                End If
            End If

            ' A user with no linked official (DBNull) is refused at the final Else, without any
            ' data being written.
            If Not IsDBNull(lstUsuario(0).CODOFICIAL) Then
                Dim cfr As New GALRANIA.Dados.csFuncaooficial

                Dim igm As New GALRANIA.Dados.csEscalaoficial
                ' Takes the official functions with priority 1, pairs each one with its scale
                ' records, and keeps the pairs whose scale record belongs to the user's official.
                ' Any such pair counts as permission.
                Dim igd = cfr.GetDetail("num_prioridade_oficial = 1").SelectMany(Function(FO) igm.GetDetail("cod_funcao_oficial = " & FO.PKCODFUNCAOOFICIAL), Function(FO, EO) New With {FO, EO}).Where(Function(b) b.FO.PKCODFUNCAOOFICIAL = b.EO.CODFUNCAOOFICIAL And b.EO.CODOFICIAL = lstUsuario(0).CODOFICIAL).Select(Function(b) New With {b.FO.NUMPRIORIDADEOFICIAL, b.FO.PKCODFUNCAOOFICIAL})
                If igd.Count > 0 Then
                    Dim ige = New GALRANIA.Dados.csEtapa
                    ' Reads the match again before using its date and keys for the new stages.
                    igp.GetDetail(__Parametros.CodJogo)
                    Dim datJogo As Date = igp.DATJOGO
                    datJogo = CDate(datJogo.ToString)
                    ' Keeps only the day of the match as a "dd/MM/yyyy" string; each stage time is
                    ' that string plus the time typed in a box, so every stage is stored on the
                    ' match day.
                    Dim dtaFiltro As String = datJogo.ToString("dd/MM/yyyy")

                    ' Every existing stage of the match is reloaded by key, deleted and submitted,
                    ' so the inserts below replace the match's stages rather than adding to them.
                    Dim qtdEtapa As Integer = ige.GetDetail(String.Empty).Where(Function(ET) ET.CODJOGO = igp.PKCODJOGO).Count()
                    If qtdEtapa > 0 Then
                        For Each a In ige.GetDetail(String.Empty).Where(Function(ET) ET.CODJOGO = igp.PKCODJOGO).Select(Function(ET) ET.PKCODETAPA)
                            With ige
                                .GetDetail(a)
                                .DeleteRecord()
                                .Submit()
                            End With
                        Next
                    End If

                    ' Four stages when the extra-time panel is shown, two otherwise.
                    Dim intNumEtapa As Integer = IIf(pnlProrrogacao.Visible, 4, 2)
                    For x As Integer = 1 To intNumEtapa
                        With ige
                            ' A single csEtapa object is reused for every stage; LimpaVar is
                            ' called before its fields are set for each new number.
                            .LimpaVar()
                            .NUMETAPA = x
                            .CODJOGO = igp.PKCODJOGO
                            .CODTIMEA = igp.CODEQUIPEA
                            .CODTIMEB = igp.CODEQUIPEB
                            Select Case x
                                Case 1 'iniciou no mesmo dia
                                    If txtAcrescimos1.Text.Trim() <> String.Empty Then
                                        ' Minutes typed in the box are stored as seconds; for
                                        ' example "3" becomes 180. A box holding something other
                                        ' than a number makes the conversion throw. The outer
                                        ' Catch then shows the error, while the stages already
                                        ' deleted or submitted stay as they are.
                                        .QTDACRESCIMO = CInt(txtAcrescimos1.Text) * 60
                                    Else
                                        .QTDACRESCIMO = 0
                                    End If
                                    ' The date string and the masked time are joined and parsed by
                                    ' CDate, so for a box holding "15:30" the stage starts at
                                    ' 15:30 on the match day.
                                    .DATINICIO = CDate(dtaFiltro & " " & txtHrInicio1.Text)
                                    .DATFIM = CDate(dtaFiltro & " " & txtHrTermino1.Text)
                                    .DATENTRADAMANDANTE = CDate(dtaFiltro & " " & txtEntradaMandante1.Text)
                                    .DATENTRADAVISITANTE = CDate(dtaFiltro & " " & txtEntradaVisitante1.Text)
                                    ' Delays are set only when their box has text; otherwise the
                                    ' field keeps whatever LimpaVar left.
                                    If txtAtraso1.Text.Trim().Trim() <> String.Empty Then
                                        .QTDATRASOINICIO = CInt(txtAtraso1.Text) * 60
                                    End If
                                    If txtAtrasoMandante1.Text.Trim() <> String.Empty Then
                                        ' The box text is multiplied by 60 through VB's implicit
                                        ' string-to-number conversion, giving seconds as for added
                                        ' time.
                                        .QTDATRASOMANDANTE = txtAtrasoMandante1.Text * 60
                                    End If
                                    If txtAtrasoVisitante1.Text.Trim() <> String.Empty Then
                                        .QTDATRASOVISITANTE = txtAtrasoVisitante1.Text * 60
                                    End If

                                Case 2
                                    If txtAcrescimos2.Text.Trim() <> String.Empty Then
                                        .QTDACRESCIMO = CInt(txtAcrescimos2.Text) * 60
                                    Else
                                        .QTDACRESCIMO = 0
                                    End If
                                    .DATINICIO = CDate(dtaFiltro & " " & txtHrInicio2.Text)
                                    .DATFIM = CDate(dtaFiltro & " " & txtHrTermino2.Text)
                                    .DATENTRADAMANDANTE = CDate(dtaFiltro & " " & txtEntradaMandante2.Text)
                                    .DATENTRADAVISITANTE = CDate(dtaFiltro & " " & txtEntradaVisitante2.Text)
                                    If txtAtraso2.Text.Trim().Replace(":", "").Trim() <> String.Empty Then
                                        .QTDATRASOINICIO = CInt(txtAtraso2.Text) * 60
                                    End If
                                    If txtAtrasoMandante2.Text.Trim() <> String.Empty Then
                                        .QTDATRASOMANDANTE = txtAtrasoMandante2.Text * 60
                                    End If
                                    If txtAtrasoVisitante2.Text.Trim() <> String.Empty Then
                                        .QTDATRASOVISITANTE = txtAtrasoVisitante2.Text * 60
                                    End If

                                ' The extra-time periods store only added time and start and end
                                ' times; team entry and delays are not set for them.
                                Case 3
                                    .QTDACRESCIMO = If(txtAcrescimos3.Text <> String.Empty, CInt(txtAcrescimos3.Text) * 60, 0) 'o do terceiro tempo nunca será 0 pq se não existe o tempo, então não esta pegando uma escala
                                    .DATINICIO = CDate(dtaFiltro & " " & txtHrInicio3.Text)
                                    .DATFIM = CDate(dtaFiltro & " " & txtHrTermino3.Text)
                                Case 4
                                    .QTDACRESCIMO = If(txtAcrescimos4.Text <> String.Empty, CInt(txtAcrescimos4.Text) * 60, 0)
                                    .DATINICIO = CDate(dtaFiltro & " " & txtHrInicio4.Text)
                                    .DATFIM = CDate(dtaFiltro & " " & txtHrTermino4.Text)
                            End Select

                            ' Each stage is written on its own submit, so the stages before a
                            ' failing one are already stored.
                            .Submit()
                        End With

                    Next
                    With igp
                        ' Single quotes in the reason are turned into double quotes before saving;
                        ' MostraReg makes the same replacement when showing it.
                        .DSCMOTIVOACRESCIMOS = txtMotivoAcréscimos.Text.Replace("'", """")
                        ' Records the moment of saving as the match's finishing time.
                        .DATTERMINO = Date.Now
                        .Submit()
                    End With

                    MessageBox.Show("Tempos de Fim Jogo inseridos com sucesso.", "Sucesso", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    ' Only a caller given in the constructor is notified, and this happens after
                    ' the stages and the match are saved.
                    If Not IsNothing(frmInput) Then frmInput.finalizarJogo()
                    If Not IsNothing(frmInputFut7) Then frmInputFut7.finalizarJogo()
                    Me.Close()
                Else
                    MessageBox.Show("Você não tem permissão para inserir esses dados.", "Sem permissão", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
            Else
                MessageBox.Show("Você não tem permissão para inserir esses dados.", "Sem permissão", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        Catch ex As Exception
            ' Errors here, including those rethrown by ValidateInput, are shown to the user rather
            ' than rethrown, and the form stays open.
            MessageBox.Show(GALRANIA.Tools.Properties.TrataErro(New Exception(ex.Message & " - btnInserir_Click - linha: " & Erl())))
            Exit Sub
        End Try
    End Sub

    Private Sub frmFimJogo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Dim cpt As New GALRANIA.Dados.csCompeticao
            Dim igp As New GALRANIA.Dados.csJogo
            igp.GetDetail(__Parametros.CodJogo)
            cpt.GetDetail(igp.CODCOMPETICAO)
            ' QTDPRORROGACAO is used as a condition: any nonzero value shows the panel. This
            ' routine never hides the panel, so running it again leaves it as it was.
            If cpt.QTDPRORROGACAO Then
                pnlProrrogacao.Visible = True
            End If
            For Each g As GroupBox In {GroupBox1, GroupBox2, GroupBox3, GroupBox4} 'under Mono the time boxes take the groups' white ForeColor (white on white)
                For Each t In g.Controls.OfType(Of MaskedTextBox)() : t.ForeColor = SystemColors.WindowText : Next
            Next
            ' The boxes are filled last, after the panel visibility and colours are set.
            MostraReg()
        Catch ex As Exception
            MessageBox.Show(GALRANIA.Tools.Properties.TrataErro(New Exception(ex.Message & " - frmFimJogo_Load - linha: " & Erl())))
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Fills the form from the stored match and its stages. Each stage number goes to its own set
    ''' of boxes, and boxes for stage numbers with no record keep their current text.
    ''' </summary>
    Private Sub MostraReg()
        Try
            Dim ige As New GALRANIA.Dados.csEtapa
            Dim igp As New GALRANIA.Dados.csJogo
            With igp
                .GetDetail(__Parametros.CodJogo)
                ' A nonzero PKCODJOGO is taken as the match having been found before its reason is
                ' shown.
                If .PKCODJOGO Then txtMotivoAcréscimos.Text = .DSCMOTIVOACRESCIMOS.Replace("'", """")
            End With

            ' All stages are fetched and then filtered in memory by the current match code.
            For Each DET In ige.GetDetail(String.Empty).Where(Function(E) E.CODJOGO = __Parametros.CodJogo).Select(Function(E) E)
                With DET
                    Select Case .NUMETAPA
                        Case 1
                            ' ToShortTimeString follows the current culture's short time pattern,
                            ' which is what the masked boxes receive.
                            txtHrInicio1.Text = .DATINICIO.ToShortTimeString
                            txtHrTermino1.Text = .DATFIM.ToShortTimeString
                            txtEntradaMandante1.Text = .DATENTRADAMANDANTE.ToShortTimeString
                            txtEntradaVisitante1.Text = .DATENTRADAVISITANTE.ToShortTimeString
                            ' A zero stored value leaves the box untouched. Values are seconds,
                            ' and dividing by 60 gives minutes again: 180 shows as 3.
                            If .QTDACRESCIMO Then txtAcrescimos1.Text = .QTDACRESCIMO / 60
                            If .QTDATRASOINICIO Then txtAtraso1.Text = .QTDATRASOINICIO / 60
                            If .QTDATRASOMANDANTE Then txtAtrasoMandante1.Text = .QTDATRASOMANDANTE / 60
                            If .QTDATRASOVISITANTE Then txtAtrasoVisitante1.Text = .QTDATRASOVISITANTE / 60
                            ' Keeps the last two characters after prefixing "00", so 3 shows as
                            ' "03" and an empty box becomes "00".
                            txtAcrescimos1.Text = Microsoft.VisualBasic.Right("00" & txtAcrescimos1.Text, 2)
                            txtAtraso1.Text = Microsoft.VisualBasic.Right("00" & txtAtraso1.Text, 2)
                            txtAtrasoMandante1.Text = Microsoft.VisualBasic.Right("00" & txtAtrasoMandante1.Text, 2)
                            txtAtrasoVisitante1.Text = Microsoft.VisualBasic.Right("00" & txtAtrasoVisitante1.Text, 2)
                        Case 2
                            txtHrInicio2.Text = .DATINICIO.ToShortTimeString
                            txtHrTermino2.Text = .DATFIM.ToShortTimeString
                            txtEntradaMandante2.Text = .DATENTRADAMANDANTE.ToShortTimeString
                            txtEntradaVisitante2.Text = .DATENTRADAVISITANTE.ToShortTimeString
                            If .QTDACRESCIMO Then txtAcrescimos2.Text = .QTDACRESCIMO / 60
                            If .QTDATRASOINICIO Then txtAtraso2.Text = .QTDATRASOINICIO / 60
                            If .QTDATRASOMANDANTE Then txtAtrasoMandante2.Text = .QTDATRASOMANDANTE / 60
                            If .QTDATRASOVISITANTE Then txtAtrasoVisitante2.Text = .QTDATRASOVISITANTE / 60
                            txtAcrescimos2.Text = Microsoft.VisualBasic.Right("00" & txtAcrescimos2.Text, 2)
                            txtAtraso2.Text = Microsoft.VisualBasic.Right("00" & txtAtraso2.Text, 2)
                            txtAtrasoMandante2.Text = Microsoft.VisualBasic.Right("00" & txtAtrasoMandante2.Text, 2)
                            txtAtrasoVisitante2.Text = Microsoft.VisualBasic.Right("00" & txtAtrasoVisitante2.Text, 2)
                        Case 3
                            txtHrInicio3.Text = .DATINICIO.ToShortTimeString
                            txtHrTermino3.Text = .DATFIM.ToShortTimeString
                            If .QTDACRESCIMO Then txtAcrescimos3.Text = .QTDACRESCIMO / 60
                            txtAcrescimos3.Text = Microsoft.VisualBasic.Right("00" & txtAcrescimos3.Text, 2)
                        Case 4
                            txtHrInicio4.Text = .DATINICIO.ToShortTimeString
                            txtHrTermino4.Text = .DATFIM.ToShortTimeString
                            If .QTDACRESCIMO Then txtAcrescimos4.Text = .QTDACRESCIMO / 60
                            txtAcrescimos4.Text = Microsoft.VisualBasic.Right("00" & txtAcrescimos4.Text, 2)

                    End Select
                End With
            Next
        Catch ex As Exception
            Throw New Exception(GALRANIA.Tools.Properties.TrataErro(New Exception(ex.Message & " - MostraReg - linha: " & Erl())))
        End Try
    End Sub

    Private Sub btnCancelar_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelar.MouseEnter
        Me.Cursor = Cursors.Hand
    End Sub

    Private Sub btnCancelar_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelar.MouseLeave
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub btnInserir_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInserir.MouseEnter
        Me.Cursor = Cursors.Hand
    End Sub

    Private Sub btnInserir_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInserir.MouseLeave
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub chkRelArbitro_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Cursor = Cursors.Hand
    End Sub

    Private Sub chkRelArbitro_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Lets through only digits and control keys such as Backspace, so the typed added minutes can
    ''' be read by CInt on insert; each of the four handlers applies the same rule to its own box.
    ''' </summary>
    Private Sub txtAcrescimos1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If Not Char.IsControl(e.KeyChar) And Not Char.IsDigit(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub

    Private Sub txtAcrescimos2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If Not Char.IsControl(e.KeyChar) And Not Char.IsDigit(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub

    Private Sub txtAcrescimos3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If Not Char.IsControl(e.KeyChar) And Not Char.IsDigit(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub

    Private Sub txtAcrescimos4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If Not Char.IsControl(e.KeyChar) And Not Char.IsDigit(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub
End Class
