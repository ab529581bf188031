' Records basketball substitutions for the current game. On load it reads the competition's period
' and overtime lengths and fills a starter list and a reserve list for each team from the lineup
' rows. It also sets the clock box. On confirm it checks the clock and the number of players on
' court, then flips the starter flag on each selected lineup row. For each starter paired with a
' reserve it writes a substitution record and adds the outgoing player's time to that lineup row,
' then refreshes the calling input form and closes. The game code, period lengths and user name
' are shared through __Parametros.
Imports System.Linq

Public Class frmSubstituicaoBasquete
    Dim iCodTimeA As String = 0
    Dim iCodTimeB As String = 0
    ''' <summary>
    ''' Athlete code that gets preselected in whichever starter list contains it; 0 means no
    ''' preselection.
    ''' </summary>
    Dim sCodAtleta As Integer = 0
    Dim iNumEtapa As Integer
    Dim frmIN As frmInputBasquete

    ''' <summary>
    ''' Clock in seconds handed in by the caller; 0 leaves the clock box editable (see
    ''' DefinirTempo).
    ''' </summary>
    Dim tempo As Integer = 0
    Dim horas As Integer = 0, minutos As Integer = 0, segundos As Integer = 0
    ''' <summary>
    ''' Set from the constructor's obrigatorio flag; when true, both starter lists are disabled
    ''' after loading.
    ''' </summary>
    Dim indExcluido As Boolean = False

    Public Sub New(ByRef frmInput As frmInputBasquete, ByVal iCodEquipeA As Integer, ByVal iCodEquipeB As Integer, ByVal iEtapa As Integer, ByVal itempo As Integer, ByVal tempocorrido As Integer, ByVal obrigatorio As Boolean, Optional ByVal NomAtleta As Integer = 0)
        InitializeComponent()
        iCodTimeA = iCodEquipeA
        iCodTimeB = iCodEquipeB
        sCodAtleta = NomAtleta
        iNumEtapa = iEtapa
        frmIN = frmInput
        tempo = itempo
        ' Splits elapsed seconds into hours, minutes and seconds for DATTEMPOCORRIDO; 3725 gives
        ' segundos 5, minutos 62, then horas 1 and minutos 2.
        segundos = tempocorrido Mod 60
        minutos = tempocorrido \ 60
        horas = minutos \ 60
        minutos = minutos Mod 60
        indExcluido = obrigatorio
    End Sub

    Private Sub frmSubstituicao_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Dim jogo1 As New GALRANIA.Dados.csJogo
            Dim compete1 As New GALRANIA.Dados.csCompeticao

            jogo1.GetDetail(__Parametros.CodJogo)
            compete1.GetDetail(jogo1.CODCOMPETICAO)

            ' The period and overtime lengths go into shared parameters because
            ' ObterTempoJogadoAtleta reads them later when a substitution is saved.
            __Parametros.iTempoPeriodo = compete1.QTDTEMPOPERIODO
            __Parametros.iTempoProrrogacao = compete1.QTDTEMPOPRORROGACAO

            BuscarAtletasTitulares()
            BuscarAtletasBanco()
            DefinirTempo()

            ' Disabling happens after the lists are filled, so the starter preselected from
            ' sCodAtleta stays selected and cannot be changed.
            If indExcluido Then
                clTitularesCasa.Enabled = False
                clTitularesVisitante.Enabled = False
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub btnSubstituir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSubstituir.Click
        Try
            If Not ValidarSubstituicao() Then Return
            ' Each update is submitted one at a time, so an exception here keeps the form open
            ' with the updates already saved; nothing here undoes them.
            EfetuarSubstituicoes()

            ' The calling form is refreshed before closing so it shows the new starters and the
            ' new action list for this stage.
            frmIN.CarregarTitulares()
            frmIN.CarregarAcoes(iNumEtapa, 0)
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub BuscarAtletasBanco()
        PreencherAtletasBanco(iCodTimeA, clReservasCasa)
        PreencherAtletasBanco(iCodTimeB, clReservasVisitante)
    End Sub

    Private Sub PreencherAtletasBanco(ByVal codigoTime As Integer, ByVal listBox As Global.System.Windows.Forms.ListBox)
        Dim dtb As DataTable = ObterDtbAtletas()
        Dim atletas = ObterAtletasBancoTime(codigoTime)

        For Each atleta In atletas
            Dim row As DataRow = dtb.NewRow
            row("NOM_ATLETA") = atleta.nome
            row("COD_ATLETA") = atleta.cod
            dtb.Rows.Add(row)
        Next

        listBox.DataSource = dtb
        listBox.DisplayMember = "NOM_ATLETA"
        listBox.ValueMember = "COD_ATLETA"
        ' Starts with nothing selected, because a selected reserve counts as an entering player in
        ' validation and substitution.
        listBox.ClearSelected()
    End Sub


    Private Function ObterAtletasBancoTime(ByVal codigoTime As Integer)

        Dim atletaDao As New GALRANIA.Dados.csAtleta
        Dim escalacaojogoDao As New GALRANIA.Dados.csEscalacaojogo

        ' Both GetDetail calls load every lineup row and every athlete row, and the filter runs in
        ' memory: this team and game, non-starters only, disqualified players left out.
        Dim escalacaoAtletaQuery = From EJ As GALRANIA.Dados.csEscalacaojogoFields In escalacaojogoDao.GetDetail(String.Empty)
                                   Join ATL As GALRANIA.Dados.csAtletaFields In atletaDao.GetDetail(String.Empty)
                                      On EJ.CODATLETA Equals ATL.PKCODATLETA
                                   Where EJ.CODTIME = codigoTime _
                            And EJ.CODJOGO = __Parametros.CodJogo _
                            And EJ.INDTITULAR = False And EJ.INDDESQUALIFICADO = False

        Dim atletas = From a In escalacaoAtletaQuery
                   Order By a.EJ.NUMCAMISA
                   Select New With {.nome = a.EJ.NUMCAMISA & " - " & a.ATL.NOMATLETA & " - " & a.EJ.QTDFALTA & " falta(s)", .cod = a.ATL.PKCODATLETA}

        Return atletas

    End Function

    Private Sub BuscarAtletasTitulares()
        PreencherAtletasTitulares(iCodTimeA, clTitularesCasa)
        PreencherAtletasTitulares(iCodTimeB, clTitularesVisitante)
    End Sub

    Private Sub PreencherAtletasTitulares(ByVal codigoTime As Integer, ByVal listBox As Global.System.Windows.Forms.ListBox)

        Dim dtb As DataTable = ObterDtbAtletas()
        Dim atletas = ObterAtletasTitularesTime(codigoTime)

        For Each atleta In atletas
            Dim row As DataRow = dtb.NewRow
            row("NOM_ATLETA") = atleta.nome
            row("COD_ATLETA") = atleta.cod
            dtb.Rows.Add(row)
        Next

        listBox.DataSource = dtb
        listBox.DisplayMember = "NOM_ATLETA"
        listBox.ValueMember = "COD_ATLETA"
        ' Sorted stays off so the shirt-number order from the query is kept.
        listBox.Sorted = False

        listBox.ClearSelected()

        If sCodAtleta <> 0 Then
            setSelectedItem(listBox, sCodAtleta)
        End If
    End Sub

    Private Function ObterAtletasTitularesTime(ByVal codigoTime As Integer)

        Dim atletaDao As New GALRANIA.Dados.csAtleta
        Dim escalacaojogoDao As New GALRANIA.Dados.csEscalacaojogo

        Dim escalacaoAtletaQuery = From EJ As GALRANIA.Dados.csEscalacaojogoFields In escalacaojogoDao.GetDetail(String.Empty)
                                   Join ATL As GALRANIA.Dados.csAtletaFields In atletaDao.GetDetail(String.Empty)
                                      On EJ.CODATLETA Equals ATL.PKCODATLETA
                                   Where EJ.CODTIME = codigoTime _
                                    And EJ.CODJOGO = __Parametros.CodJogo _
                                    And EJ.INDTITULAR

        Dim atletas = From a In escalacaoAtletaQuery
                      Order By a.EJ.NUMCAMISA
                      Select New With {.nome = a.EJ.NUMCAMISA & " - " & a.ATL.NOMATLETA & " - " & a.EJ.QTDFALTA & " - falta(s)", .cod = a.ATL.PKCODATLETA}

        Return atletas

    End Function

    Private Function ValidarSubstituicao() As Boolean
        'Txt Tempo
        If txtTempo.Text = String.Empty Then
            MsgBox("é preciso inserir o tempo da substituição!")
            Return False
        End If
        ' Bare minutes are completed with zero seconds so the CInt below never reads an
        ' empty string.
        If Mid(txtTempo.Text, 3, 2) = String.Empty Then
            txtTempo.Text = Mid(txtTempo.Text, 1, 2) & ":00"
        End If

        ' With TextMaskFormat excluding literals, Text holds digits only: the first two are minutes,
        ' the next two are seconds.
        If CInt(Mid(txtTempo.Text, 3, 2)) > 59 Then
            MsgBox("O tempo não é válido!")
            Return False
        End If

        '   Jogadores por Equipe
        If Not ValidarNumeroJogadores(clTitularesCasa, clReservasCasa) Then Return False
        If Not ValidarNumeroJogadores(clTitularesVisitante, clReservasVisitante) Then Return False

        Return True
    End Function

    Private Function ValidarNumeroJogadores(ByVal listBoxTitular As ListBox, ByVal listBoxReserva As ListBox)
        Dim quantidadeTitularesSelecionada As Integer = listBoxTitular.SelectedItems.Count
        Dim quantidadeReservasSelecionada As Integer = listBoxReserva.SelectedItems.Count

        ' Players on court after the change are the current starters, minus the starters selected
        ' to leave, plus the reserves selected to enter. With 5 starters, 1 leaving and 2
        ' entering, the total is 6 and the change is rejected. Only the upper limit is checked.
        Dim totalEmQuadra As Integer = listBoxTitular.Items.Count - quantidadeTitularesSelecionada + quantidadeReservasSelecionada

        If totalEmQuadra > 5 Then
            MessageBox.Show("O número máximo permitido de jogadores em quadra é 5.")
            Return False
        End If

        Return True
    End Function

    Private Sub EfetuarSubstituicoes()
        EfetuarSubstituicoesTime(iCodTimeA, clTitularesCasa, clReservasCasa)
        EfetuarSubstituicoesTime(iCodTimeB, clTitularesVisitante, clReservasVisitante)
    End Sub

    Private Sub EfetuarSubstituicoesTime(ByVal codigoTime As Integer, ByVal listBoxTitulares As ListBox, ByVal listBoxReservas As ListBox)

        ' All selected reserves are promoted first. The list boxes are bound to in-memory tables,
        ' so their selections stay the same while the database rows change.
        For Each atletaReserva As DataRowView In listBoxReservas.SelectedItems
            Dim atletaReservaCodigo As Integer = CInt(atletaReserva("COD_ATLETA"))
            Dim escalacaoCodigo As Integer = ObterEscalacaoAtleta(codigoTime, atletaReservaCodigo)
            ' ObterEscalacaoAtleta returns 0 when no lineup row exists, and that athlete is
            ' skipped.
            If escalacaoCodigo = Nothing Then Continue For

            DefinirTitularidadeEscalacao(escalacaoCodigo, True)
        Next

        Dim indiceAtletaReserva As Integer = 0
        For Each atletaTitular As DataRowView In listBoxTitulares.SelectedItems
            Dim atletaTitularCodigo As Integer = CInt(atletaTitular("COD_ATLETA"))
            Dim escalacaoCodigo As Integer = ObterEscalacaoAtleta(codigoTime, atletaTitularCodigo)
            ' A skipped starter does not advance indiceAtletaReserva, so the next starter takes
            ' that reserve.
            If escalacaoCodigo = Nothing Then Continue For

            DefinirTitularidadeEscalacao(escalacaoCodigo, False)

            ' The starter at position n is paired with the reserve at position n of the selection;
            ' a starter left with no reserve to pair leaves the court with no substitution record.
            If indiceAtletaReserva >= listBoxReservas.SelectedItems.Count Then Continue For
            ' Column index 1 is COD_ATLETA, because of the column order set in ObterDtbAtletas.
            Dim atletaReservaCodigo As Integer = CInt(listBoxReservas.SelectedItems(indiceAtletaReserva)(1).ToString)
            RegistrarSubstituicao(escalacaoCodigo, atletaTitularCodigo, atletaReservaCodigo)
            indiceAtletaReserva += 1
        Next
    End Sub

    Private Function ObterEscalacaoAtleta(ByVal codigoTime As Integer, ByVal codigoAtleta As Integer) As Integer
        Dim escalacaoJogoDao As New GALRANIA.Dados.csEscalacaojogo
        Dim escalacoes As List(Of GALRANIA.Dados.csEscalacaojogoFields) = escalacaoJogoDao.GetDetail("COD_TIME = " & codigoTime & " and COD_JOGO = " & __Parametros.CodJogo & " and COD_ATLETA = " & codigoAtleta)

        ' Count = Nothing compares the count with 0, so a missing row yields 0 and callers treat
        ' it as not found.
        If escalacoes.Count = Nothing Then Return Nothing
        Return escalacoes(0).PKCODESCALACAOJOGO
    End Function

    Private Sub DefinirTitularidadeEscalacao(ByVal codigoEscalacaoJogo As Integer, ByVal titular As Boolean)
        Dim escalacaoJogo As New GALRANIA.Dados.csEscalacaojogo
        ' The row is loaded by its key, changed and submitted, so only the starter flag changes.
        escalacaoJogo.GetDetail(codigoEscalacaoJogo)
        escalacaoJogo.INDTITULAR = titular

        escalacaoJogo.Submit()
        escalacaoJogo = Nothing
    End Sub


    Private Sub RegistrarSubstituicao(ByVal codigoEscalacaoJogo As Integer, ByVal codigoAtletaSaida As Integer, ByVal codigoAtletaEntrada As Integer)
        Dim substituicaoDao As New GALRANIA.Dados.csSubstituicao

        ' Played time is computed before the new record is saved. The lookup finds the outgoing
        ' athlete's latest entry, not this record, whose entering athlete is someone else.
        Dim tempoJogadoSaida As Integer = ObterTempoJogadoAtleta(codigoAtletaSaida)

        With substituicaoDao
            .LimpaVar()
            .CODJOGO = __Parametros.CodJogo
            .NUMETAPA = iNumEtapa
            .CODATLETASAIDA = codigoAtletaSaida
            .CODATLETAENTRADA = codigoAtletaEntrada
            .QTDTEMPOJOGADO = tempoJogadoSaida
            ' Stores the game clock on today's date; text "1000" becomes "00:10:00".
            .DATTEMPOJOGO = Format(Date.Today, "yyyy-MM-dd") & " " & "00:" & Mid(Me.txtTempo.Text, 1, 2) & ":" & Mid(Me.txtTempo.Text, 3, 2)
            ' Each part is padded to two digits; with the constructor example, this gives
            ' "01:02:05".
            .DATTEMPOCORRIDO = Format(Date.Today, "yyyy-MM-dd") & " " & (IIf(horas.ToString.Length = 1, "0" & horas.ToString, horas)) & ":" & (IIf(minutos.ToString.Length = 1, "0" & minutos.ToString, minutos)) & ":" & (IIf(segundos.ToString.Length = 1, "0" & segundos.ToString, segundos))
            .DATCTRINCLUSAO = DateTime.Now
            .NOMCTRACESSO = __Parametros.NomAcesso
            .NOMCTRPROCESSO = "Substituicao"
            .Submit()
        End With

        ' Any error from the XML export is ignored, so the lineup row below still gets updated.
        Try
            FuncoesPublicas.GerarXML(substituicaoDao.PKCODSUBSTITUICAO, "Substituicao")
        Catch ex As Exception

        End Try

        Dim escalacaoJogo As New GALRANIA.Dados.csEscalacaojogo
        escalacaoJogo.GetDetail(codigoEscalacaoJogo)
        ' Adds this stint to the time the outgoing player had already accumulated.
        escalacaoJogo.QTDTEMPOJOGADO = escalacaoJogo.QTDTEMPOJOGADO + tempoJogadoSaida

        escalacaoJogo.Submit()
        escalacaoJogo = Nothing
    End Sub

    Private Function ObterTempoJogadoAtleta(ByVal codigoAtleta As Integer) As Integer
        Dim subsDao As New GALRANIA.Dados.csSubstituicao

        ' Finds the newest substitution in this game and stage where the athlete came in. It keeps
        ' only its DATTEMPOJOGO, which is the clock stored as "00:mm:ss".
        Dim subs As IEnumerable(Of Date) = subsDao.GetDetail(String.Empty) _
                                        .Where(Function(SU) SU.CODJOGO = __Parametros.CodJogo And SU.NUMETAPA = iNumEtapa And SU.CODATLETAENTRADA = codigoAtleta).OrderByDescending(Function(SU) SU.PKCODSUBSTITUICAO).Take(1) _
                                        .Select(Function(SU) SU.DATTEMPOJOGO)

        ' Current clock in seconds; text "0310" gives 3 * 60 + 10 = 190.
        Dim tempoUltimaSubstituicao As Integer = CInt((Mid(txtTempo.Text, 1, 2) * 60) + Mid(txtTempo.Text, 3, 2))
        If subs.Count > 0 Then
            Dim ultimaSubstituicao As Date = subs(0)
            ' The time played is the entry clock minus the current clock. An entry at 08:00 (480)
            ' and a current clock of 190 give 290 seconds.
            Return (ultimaSubstituicao.Minute * 60) + ultimaSubstituicao.Second - tempoUltimaSubstituicao
        Else
            ' With no entry in this stage, the player counts from the start of it. Stages above 4
            ' use the overtime length, others the period length; a length of 600 with a clock of
            ' 190 gives 410.
            If iNumEtapa > 4 Then
                Return __Parametros.iTempoProrrogacao - tempoUltimaSubstituicao
            Else
                Return __Parametros.iTempoPeriodo - tempoUltimaSubstituicao
            End If
        End If

    End Function

    Private Function ObterDtbAtletas()
        Dim dtb As New DataTable
        With dtb.Columns
            .Add("NOM_ATLETA", Type.GetType("System.String"))
            ' Column order matters, because EfetuarSubstituicoesTime reads the athlete code by
            ' index 1.
            .Add("COD_ATLETA", Type.GetType("System.Int32"))
        End With
        Return dtb
    End Function

    Private Sub setSelectedItem(ByRef lb As ListBox, ByVal iCod As Integer)
        For i As Integer = 0 To lb.Items.Count - 1 Step 1
            Dim dlrv As DataRowView = CType(lb.Items(i), DataRowView)
            ' DataTable column lookup ignores case here, so "Cod_Atleta" finds COD_ATLETA. The
            ' first match is added to the selection and the search stops.
            If dlrv("Cod_Atleta") = iCod Then
                lb.SelectedIndices.Add(i)
                Exit Sub
            End If
        Next
    End Sub

    Private Sub DefinirTempo()
        ' A zero tempo lets the scorer type the clock; otherwise it is prefilled and locked, with
        ' 525 shown as "08:45".
        If tempo = 0 Then
            txtTempo.Enabled = True
        Else
            ' These locals shadow the fields of the same names, so the elapsed-time fields used in
            ' DATTEMPOCORRIDO are left unchanged.
            Dim minutos As String = Math.Truncate(tempo / 60)
            Dim segundos As String = tempo Mod 60

            txtTempo.Text = IIf(minutos.Length = 1, "0" & minutos, minutos) & ":" & IIf(segundos.Length = 1, "0" & segundos, segundos)
            txtTempo.Enabled = False
        End If
    End Sub

    Private Sub BtnCancelar_Click(sender As System.Object, e As System.EventArgs) Handles BtnCancelar.Click
        Me.Close()
    End Sub
End Class
