' Records a substitution for one team during a match, choosing between a list of starters and a
' list of eligible reserves. The caller passes the stage, both scores, the team code and the
' athlete list to the constructor. On load, the team name is shown and both lists are filled from
' that athlete list and the game's lineup records. Saving runs Substituicao, which reads the two
' selections, applies the libero position rule and checks the referee's login. Substitui then
' swaps the starter flags, stores a substitution record with the score and notifies the calling
' form. Helper errors are rethrown with only their message and shown to the user by the event
' handlers.
Imports GALRANIA.Dados
Imports GALRANIA.Tools.Properties
Public Class frmSubstituicaoExcep
    ''' <summary>
    ''' Stage number and the two scores are fixed at construction and copied into the substitution
    ''' record by Substitui. iCodTime selects the team name shown and is passed back to the input
    ''' form.
    ''' </summary>
    Private iNumEtapa As Integer = 0
    Private iQtdPlacarA As Integer = 0
    Private iQtdPlacarB As Integer = 0
    Private iCodTime As Integer = 0
    ''' <summary>
    ''' Calling form; Substitui reports each saved substitution to it through AtualizaSI.
    ''' </summary>
    Private frmInput As frmInputVlb
    ''' <summary>
    ''' Athlete list received from the caller. MontaListas splits it by bTitular, and
    ''' VerificaSubstituicao reads bLibero and numPosicao from it.
    ''' </summary>
    Dim lAtletas As List(Of clsAtletasVolei)
    ''' <summary>
    ''' Both fonts are identical, so liberos are told apart in the DrawItem handlers only by the red
    ''' brush.
    ''' </summary>
    Private fFOnt As New Font("Microsoft Sans Serif", 10, FontStyle.Regular, GraphicsUnit.Pixel)
    Private fFOntLibero As New Font("Microsoft Sans Serif", 10, FontStyle.Regular, GraphicsUnit.Pixel)

    ''' <summary>
    ''' Swaps the starter flag between the two athletes' lineup rows for the current game, then
    ''' writes the substitution record and passes its key to the calling form.
    ''' </summary>
    Private Sub Substitui(ByVal codEntrada As Integer, ByVal codSaida As Integer)
        Try
            Dim SaidaJogo As New GALRANIA.Dados.csEscalacaojogo
            Dim listaSaida As New List(Of GALRANIA.Dados.csEscalacaojogoFields)
            ' Each lookup filters the lineup table by athlete and the current game, and the first
            ' row found is used. If the leaving athlete has no row, nothing is written. If only
            ' the entering athlete has none, the leaving one is already marked off the starters
            ' when the index throws.
            listaSaida = SaidaJogo.GetDetail("cod_atleta = " & codSaida & " and cod_jogo = " & __Parametros.CodJogo)
            Dim listaEntrada As List(Of GALRANIA.Dados.csEscalacaojogoFields)
            listaEntrada = SaidaJogo.GetDetail("cod_atleta = " & codEntrada & " and cod_jogo = " & __Parametros.CodJogo)

            ' The same object is reloaded by primary key, edited and submitted twice: first to
            ' take the leaving athlete off the starters, then to put the entering one on.
            SaidaJogo.GetDetail(listaSaida(0).PKCODESCALACAOJOGO)
            SaidaJogo.INDTITULAR = False
            SaidaJogo.Submit()


            SaidaJogo.GetDetail(listaEntrada(0).PKCODESCALACAOJOGO)
            SaidaJogo.INDTITULAR = True
            SaidaJogo.Submit()

            Dim subst As New GALRANIA.Dados.csSubstituicao
            With subst
                .LimpaVar()
                .CODJOGO = __Parametros.CodJogo
                ' Both the match time and the inclusion stamp take the local clock at the moment
                ' of saving.
                .DATTEMPOJOGO = Date.Now
                .CODATLETAENTRADA = codEntrada
                .CODATLETASAIDA = codSaida
                .NUMETAPA = iNumEtapa
                .DATCTRINCLUSAO = Date.Now
                .NOMCTRACESSO = __Parametros.NomAcesso
                .NOMCTRPROCESSO = "SUBSTITUICAO"
                ' Scores are the ones given to the constructor, that is, the score when the form
                ' was opened.
                .QTDPONTOA = iQtdPlacarA
                .QTDPONTOB = iQtdPlacarB
                .Submit()
            End With
            ' The key is read after Submit, so the calling form receives whatever key Submit left
            ' on the object, together with the team code.
            frmInput.AtualizaSI(subst.PKCODSUBSTITUICAO, iCodTime)
        Catch ex As Exception
            ' Only the message is kept; it travels up through Substituicao to btnSalvar_Click,
            ' which displays it.
            Throw New Exception(ex.Message.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Returns True only after a substitution was written. False means a check failed and its
    ''' message was already shown, so the form stays open.
    ''' </summary>
    Private Function Substituicao() As Boolean
        Try
            Dim iEntrada As Integer = 0
            Dim iSaida As Integer = 0

            'Verificando se o atleta está selecionado
            If clReservas.SelectedItems.Count > 0 Then
                ' The selected item is a DataRowView from the table built in MontaListas. Column 1
                ' is Cod_Atleta, and its string is converted implicitly to Integer.
                iEntrada = clReservas.SelectedItems.Item(0).Item(1).ToString()
            Else
                MessageBox.Show("Substituição inválida.", "Erro", _
                                        MessageBoxButtons.OK, _
                                        MessageBoxIcon.Error)
                Return False
            End If
            'Verificando se o atleta está selecionado
            If clTitulares.SelectedItems.Count > 0 Then
                iSaida = clTitulares.SelectedItems.Item(0).Item(1).ToString()
            Else
                MessageBox.Show("Substituição inválida.", "Erro", _
                                        MessageBoxButtons.OK, _
                                        MessageBoxIcon.Error)
                Return False
            End If

            ' The libero rule is checked before the referee's credentials, and nothing is written
            ' until both checks pass.
            If Not VerificaSubstituicao(iEntrada, iSaida) Then
                Return False
            End If
            If Not VerificaLogin() Then
                Return False
            End If
            Substitui(iEntrada, iSaida)
            Return True

        Catch ex As Exception
            Throw New Exception(ex.Message.ToString)
        End Try
    End Function

    ''' <summary>
    ''' Checks the referee login and password typed on the form and requires that the user is linked
    ''' to an official holding a priority-1 function. Otherwise it shows a message and returns
    ''' False.
    ''' </summary>
    Private Function VerificaLogin() As Boolean
        Try
            Dim listaAcesso As List(Of GALRANIA.Dados.csUsuarioFields)
            Dim strDescricaoFuncaoOficialArbitro As String
            Dim OSec As New GALRANIA.Security
            Dim Usr As New GALRANIA.Dados.csUsuario
            Dim fOfic As New GALRANIA.Dados.csFuncaooficial
            Dim lFuncao As List(Of GALRANIA.Dados.csFuncaooficialFields)
            lFuncao = fOfic.GetDetail(String.Empty)
            ' The name of the priority-1 function for the current modality, with its first letter
            ' capitalised, serves only as the wording of the error messages.
            Dim lNomFuncao = From FO As GALRANIA.Dados.csFuncaooficialFields In lFuncao Where FO.CODMODALIDADEESPORTIVA = __Parametros.CodModalidade _
                                               And FO.NUMPRIORIDADEOFICIAL = 1 _
                                               Select FO.NOMFUNCAOOFICIAL
            strDescricaoFuncaoOficialArbitro = RetornaStringPrimeiraUpper(lNomFuncao.ElementAtOrDefault(0))

            Dim JOGO As New GALRANIA.Dados.csJogo
            JOGO.GetDetail(__Parametros.CodJogo)

            Dim strContraint As String = String.Empty
            ' Federation takes precedence over confederation. When both codes are zero, the user
            ' search is not restricted by either.
            If JOGO.CODFEDERACAO <> 0 Then
                strContraint = " and cod_federacao = " & JOGO.CODFEDERACAO
            ElseIf JOGO.CODCONFEDERACAO <> 0 Then
                strContraint = " and cod_confederacao = " & JOGO.CODCONFEDERACAO
            End If
            With Usr
                .LimpaVar()
                ' Single quotes in the typed login are doubled so it stays inside the string
                ' literal; the first matching user is the one checked below.
                listaAcesso = Usr.GetDetail("Nom_Acesso like '" & Replace(Me.txtUserArbitro.Text, "'", "''") & "'" & strContraint)
            End With
30:         If listaAcesso.Count = 0 Then
40:             MessageBox.Show(strDescricaoFuncaoOficialArbitro & " não encontrado/Senha Incorreta.", "", _
                                            MessageBoxButtons.OK, _
                                            MessageBoxIcon.Error)
                Return False
            End If

            Dim strSenhaMestra As String = GetSenhaMestra()

            ' The password is accepted if it equals either the decrypted stored password of the
            ' first matching user or the value from GetSenhaMestra. Unknown user and wrong
            ' password produce the same message.
            If Me.txtSenhaArbitro.Text <> OSec.DecryptString(listaAcesso.Item(0).DSCSENHA) And Me.txtSenhaArbitro.Text <> strSenhaMestra Then
                MessageBox.Show(strDescricaoFuncaoOficialArbitro & " não encontrado/Senha Incorreta.", "", _
                                            MessageBoxButtons.OK, _
                                            MessageBoxIcon.Error)
                Return False
            End If

290:        If listaAcesso.Count = 0 Then
300:            MessageBox.Show("Senha incorreta para o Árbitro!", "", _
                                            MessageBoxButtons.OK, _
                                            MessageBoxIcon.Error)
                Return False
            End If
            ' A user whose CODOFICIAL is DBNull is not linked to an official and cannot authorise
            ' the substitution.
            If Not IsDBNull(listaAcesso.Item(0).CODOFICIAL) Then
                Dim eOfic As New GALRANIA.Dados.csEscalaoficial

                Dim lFuncaoOficial As List(Of GALRANIA.Dados.csFuncaooficialFields)
                lFuncaoOficial = fOfic.GetDetail(String.Empty)
                Dim lEscalaOficial As List(Of GALRANIA.Dados.csEscalaoficialFields)
                lEscalaOficial = eOfic.GetDetail(String.Empty)

                ' Joins every function with every official assignment and keeps assignments of
                ' this official whose function has priority 1. At least one such row grants
                ' permission.
                Dim lInner = From FO In lFuncaoOficial Join EO In lEscalaOficial On FO.PKCODFUNCAOOFICIAL Equals EO.CODFUNCAOOFICIAL _
                             Where EO.CODOFICIAL = listaAcesso.Item(0).CODOFICIAL And FO.NUMPRIORIDADEOFICIAL = 1 _
                             Select FO.NUMPRIORIDADEOFICIAL, FO.PKCODFUNCAOOFICIAL

                If lInner.Count > 0 Then
                    Return True
                Else
                    MessageBox.Show("O usuário informado como Árbitro não tem permissão para validar a substituição.", "Sem permissão", _
                                                                MessageBoxButtons.OK, _
                                                                MessageBoxIcon.Error)
                    Return False
                End If
            Else
                MessageBox.Show("O usuário informado como Árbitro não tem permissão para validar a substituição.", "Sem permissão", _
                                                            MessageBoxButtons.OK, _
                                                            MessageBoxIcon.Error)
                Return False
            End If

        Catch ex As Exception
            Throw New Exception(ex.Message.ToString)
        End Try
    End Function

    ''' <summary>
    ''' Rejects only one case: a libero entering in place of an athlete at position 2, 3 or 4. For
    ''' example, a libero coming in for the player at position 4 returns False, while positions 1, 5
    ''' or 6 return True. An entering athlete missing from lAtletas counts as not a libero, and a
    ''' leaving athlete who is not found lets the check pass.
    ''' </summary>
    Private Function VerificaSubstituicao(ByVal codEntrada As Integer, ByVal codSaida As Integer) As Boolean
        Try
            Dim bLibero As Boolean = False
            For Each atleta As clsAtletasVolei In Me.lAtletas
                If atleta.codAtleta = codEntrada Then
                    bLibero = atleta.bLibero
                    Exit For
                End If
            Next

            If bLibero Then
                For Each atleta As clsAtletasVolei In Me.lAtletas
                    If atleta.codAtleta = codSaida Then
                        If atleta.numPosicao = 2 Or atleta.numPosicao = 3 Or atleta.numPosicao = 4 Then
                            MessageBox.Show("Não é possível colocar um libero nas posições 2,3,4.", "Erro", _
                                                        MessageBoxButtons.OK, _
                                                        MessageBoxIcon.Error)
                            Return False
                        Else
                            Exit For
                        End If
                    End If
                Next
            End If

            Return True
        Catch ex As Exception
            Throw New Exception(ex.Message.ToString)
        End Try
    End Function

    ''' <summary>
    ''' Fills clTitulares with starters and clReservas with non-starters who have a lineup row in
    ''' this game that is disqualified neither for the match nor for the set. Both lists bind to
    ''' two-column DataTables whose Cod_Atleta column is read back by Substituicao and the DrawItem
    ''' handlers.
    ''' </summary>
    Sub MontaListas()
        Try
            Dim JOGO As New GALRANIA.Dados.csJogo
            Dim EscJogo As New GALRANIA.Dados.csEscalacaojogo
            Dim dtTitulares As New DataTable
            Dim dtReservas As New DataTable
            Dim row As DataRow

            JOGO.GetDetail(__Parametros.CodJogo)
            'Montando a lista de Titulares
            dtTitulares.Columns.Add("Nom_Atleta", System.Type.GetType("System.String"))
            dtTitulares.Columns.Add("Cod_Atleta", System.Type.GetType("System.Int32"))

            dtReservas.Columns.Add("Nom_Atleta", System.Type.GetType("System.String"))
            dtReservas.Columns.Add("Cod_Atleta", System.Type.GetType("System.Int32"))

            For Each atleta As clsAtletasVolei In lAtletas

                If atleta.bTitular Then
                    row = dtTitulares.NewRow
                    row("Cod_Atleta") = atleta.codAtleta
                    row("Nom_Atleta") = atleta.nomAtleta
                    dtTitulares.Rows.Add(row)
                End If
            Next

            'Montando a lista de Reservas
            For Each atleta As clsAtletasVolei In lAtletas

                If Not atleta.bTitular Then
                    ' The whole lineup table is loaded again for each reserve and filtered here by
                    ' game and athlete.
                    Dim EscJogoAtl = From EJ As GALRANIA.Dados.csEscalacaojogoFields In EscJogo.GetDetail(String.Empty) _
                                        Where EJ.CODJOGO = JOGO.PKCODJOGO And EJ.CODATLETA = atleta.codAtleta _
                                        And Not EJ.INDDESQUALIFICADO And Not EJ.INDDESQUALIFICADOSET _
                                        Select EJ.CODATLETA

                    If EscJogoAtl.Count > 0 Then
                        row = dtReservas.NewRow
                        row("Cod_Atleta") = atleta.codAtleta
                        row("Nom_Atleta") = atleta.nomAtleta
                        dtReservas.Rows.Add(row)
                    End If

                End If
            Next

            ' With either side empty no swap is possible, so the user is told and the form is
            ' asked to close.
            If dtTitulares.Rows.Count = 0 Or dtReservas.Rows.Count = 0 Then
                MessageBox.Show("Não há opções de substituição.", "Sem Substitutos")
                Me.Close()
            End If

            clReservas.DataSource = dtReservas
            clReservas.DisplayMember = "Nom_Atleta"
            clReservas.ValueMember = "Cod_Atleta"
            clReservas.ClearSelected()

            clTitulares.DataSource = dtTitulares
            clTitulares.DisplayMember = "Nom_Atleta"
            clTitulares.ValueMember = "Cod_Atleta"
            clTitulares.ClearSelected()

            ' A single candidate is preselected, so the user only has to choose on the other side.
            If clReservas.Items.Count = 1 Then
                clReservas.SelectedIndex = 0
            End If
            If clTitulares.Items.Count = 1 Then
                clTitulares.SelectedIndex = 0
            End If

        Catch ex As Exception
            ' The inner exception's message is preferred when one exists.
            If ex.InnerException IsNot Nothing Then
                Throw New Exception(ex.InnerException.Message.ToString)
            End If
            Throw New Exception(ex.Message.ToString)
        End Try
    End Sub
    'Rotina responsável por remover caracteres perigosos de campos text box
    Private Sub ValidateInput(ByVal txt As TextBox)
        ' Each Replace lowercases the current text first, so the result is entirely lowercase. For
        ' example, "Drop;X" becomes "drop;x", then ";x", then "x". Single quotes are doubled last.
        Try
            txt.Text = Replace(LCase(txt.Text), "drop", String.Empty)
            txt.Text = Replace(LCase(txt.Text), "select", String.Empty)
            txt.Text = Replace(LCase(txt.Text), "--", String.Empty)
            txt.Text = Replace(LCase(txt.Text), ";", String.Empty)
            txt.Text = Replace(LCase(txt.Text), "insert", String.Empty)
            txt.Text = Replace(LCase(txt.Text), "update", String.Empty)
            txt.Text = Replace(LCase(txt.Text), "xp_", String.Empty)
            txt.Text = Replace(LCase(txt.Text), "'", "''")
        Catch ex As Exception
            Throw New Exception(TrataErro(New Exception(ex.Message & " - ValidateInput - linha: " & Erl())))
        End Try
    End Sub

    'Construtor da tela de Substituição, recebendo como parâmetro o Numero da Etapa que será feita a substituição.
    Sub New(ByVal frm As frmInputVlb, ByVal iEtapa As Integer, ByVal iQtdPontosA As Integer, ByVal iQtdPontosB As Integer, ByVal CodTime As Integer, ByVal Atletas As List(Of clsAtletasVolei))
        ' This call is required by Windows Form Designer.
        InitializeComponent()

        ' Only stores the arguments; the team name and both lists are loaded in the Load handler.
        Me.iQtdPlacarA = iQtdPontosA
        Me.iQtdPlacarB = iQtdPontosB
        Me.iNumEtapa = iEtapa
        Me.iCodTime = CodTime

        Me.lAtletas = Atletas
        Me.frmInput = frm
    End Sub

    ''' <summary>
    ''' The team name is read before the lists are built. Any error is shown rather than thrown, and
    ''' the form stays open.
    ''' </summary>
    Private Sub frmSubstituicao_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Dim time As New GALRANIA.Dados.csTime
            time.GetDetail(Me.iCodTime)
            lblTime.Text = time.NOMTIME.Trim
            MontaListas()
        Catch ex As Exception
            MessageBox.Show(TrataErro(New Exception(ex.Message & " - frmSubstituicao_Load - linha: " & Erl)), "Load", _
                                                                                       MessageBoxButtons.OK, _
                                                                                       MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' The form closes only when Substituicao reports a saved substitution; otherwise the user can
    ''' correct the selection or the credentials and try again.
    ''' </summary>
    Private Sub btnSalvar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSalvar.Click
        Try
            Dim blnRetorno As Boolean = False
            blnRetorno = Substituicao()
            If blnRetorno Then
                Me.Close()
            End If
        Catch ex As Exception
            MessageBox.Show(TrataErro(New Exception(ex.Message & " - btnSalvar_Click - linha: " & Erl)), "Salvar", _
                                                                                       MessageBoxButtons.OK, _
                                                                                       MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Draws each reserve in red with the libero font when the first lineup row found for that
    ''' athlete has INDLIBERO set, otherwise in black. The lookup filters by athlete only, not by
    ''' game, and an athlete with no lineup row is not drawn.
    ''' </summary>
    Private Sub clReservasVisitante_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles clReservas.DrawItem
        Try
            Dim EscJogo As New GALRANIA.Dados.csEscalacaojogo
            Dim ListaEsc As IEnumerable(Of Boolean)

            ' e.Index is the row being painted, and column 1 of its DataRowView holds the athlete
            ' code.
            ListaEsc = From EJ As GALRANIA.Dados.csEscalacaojogoFields In EscJogo.GetDetail(String.Empty) _
                                        Where EJ.CODATLETA = CInt(clReservas.Items(e.Index).Item(1).ToString) _
                                        Select EJ.INDLIBERO

            If ListaEsc.Count > 0 Then
                If ListaEsc.ElementAtOrDefault(0) Then
                    e.DrawBackground()
                    e.Graphics.DrawString(clReservas.Items(e.Index).Item(0).ToString(), fFOntLibero, Brushes.Red, e.Bounds)
                    e.DrawFocusRectangle()
                Else
                    e.DrawBackground()
                    e.Graphics.DrawString(clReservas.Items(e.Index).Item(0).ToString(), fFOnt, Brushes.Black, e.Bounds)
                    e.DrawFocusRectangle()
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(TrataErro(New Exception(ex.Message & " - clReservasVisitante_DrawItem - linha: " & Erl)), "Load", _
                                                          MessageBoxButtons.OK, _
                                                          MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Applies the same drawing rule as the reserves list, here to the starters.
    ''' </summary>
    Private Sub clTitulares_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles clTitulares.DrawItem
        Try
            Dim EscJogo As New GALRANIA.Dados.csEscalacaojogo
            Dim ListaEsc As IEnumerable(Of Boolean)

            ListaEsc = From EJ As GALRANIA.Dados.csEscalacaojogoFields In EscJogo.GetDetail(String.Empty) _
                                        Where EJ.CODATLETA = CInt(clTitulares.Items(e.Index).Item(1).ToString) _
                                        Select EJ.INDLIBERO

            If ListaEsc.Count > 0 Then
                If ListaEsc.ElementAtOrDefault(0) Then
                    e.DrawBackground()
                    e.Graphics.DrawString(clTitulares.Items(e.Index).Item(0).ToString(), fFOntLibero, Brushes.Red, e.Bounds)
                    e.DrawFocusRectangle()
                Else
                    e.DrawBackground()
                    e.Graphics.DrawString(clTitulares.Items(e.Index).Item(0).ToString(), fFOnt, Brushes.Black, e.Bounds)
                    e.DrawFocusRectangle()
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(TrataErro(New Exception(ex.Message & " - clTitulares_DrawItem - linha: " & Erl)), "Load", _
                                                          MessageBoxButtons.OK, _
                                                          MessageBoxIcon.Error)
        End Try
    End Sub

End Class
