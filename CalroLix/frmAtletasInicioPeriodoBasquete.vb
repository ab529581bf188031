' A modal form for choosing the basketball players who start a period. It fills one list box per
' team from the game's lineup records, and shows how many picks are left for each team. On confirm
' it checks each team's count and adds the chosen athlete codes to AtletasSelecionados, which the
' caller reads after the form closes along with Cancelado. The private routines for clearing and
' registering starters work from the team codes and stage given to the constructor, the
' __Parametros values and the current list selections.
Imports GALRANIA.Dados

Public Class frmAtletasInicioPeriodoBasquete

#Region "Variáveis"
    Private codigoTimeA As String = 0
    Private codigoTimeB As String = 0
    ''' <summary>
    ''' The period number passed in; RegistrarEntradaAtletasSelecionados uses it to tell regular
    ''' periods (1 to 4) from overtime.
    ''' </summary>
    Private numEtapa As Integer

    ''' <summary>
    ''' Used only for the "remaining" labels; the validation routines compare against a literal 5.
    ''' </summary>
    Dim _quantidadeMaximaSelecao As Integer = 5

#End Region
#Region "Propriedades"
    ''' <summary>
    ''' Filled by btnAlterar_Click with home codes first, then visitor codes. It is never cleared
    ''' here, so a list assigned by the caller beforehand keeps its earlier entries.
    ''' </summary>
    Dim _atletasSelecionados As New Generic.List(Of Integer)
    Property AtletasSelecionados() As Generic.List(Of Integer)
        Get
            Return _atletasSelecionados
        End Get
        Set(ByVal value As Generic.List(Of Integer))
            _atletasSelecionados = value
        End Set
    End Property

    ''' <summary>
    ''' Set only by the cancel button, so closing through btnAlterar or the window's close box
    ''' leaves it False.
    ''' </summary>
    Dim _cancelado As Boolean = False
    Property Cancelado() As Boolean
        Get
            Return _cancelado
        End Get
        Set(ByVal value As Boolean)
            _cancelado = value
        End Set
    End Property
#End Region
#Region "Eventos"

    Sub New(ByVal codigoEquipeA As Integer, ByVal codigoEquipeB As Integer, ByVal etapa As Integer)
        InitializeComponent()
        codigoTimeA = codigoEquipeA
        codigoTimeB = codigoEquipeB
        numEtapa = etapa

    End Sub

    ''' <summary>
    ''' Both lists and labels come from __Parametros.CodEquipeA/B, not from the constructor
    ''' arguments. Any failure is shown in a message box and the form stays open.
    ''' </summary>
    Private Sub frmAtletasInicioPeriodo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Dim EquipeA As New csTime()
            Dim EquipeB As New csTime()

            EquipeA.GetDetail(__Parametros.CodEquipeA)
            EquipeB.GetDetail(__Parametros.CodEquipeB)

            BuscarAtletas(clAtletasEquipeCasa, __Parametros.CodEquipeA)
            BuscarAtletas(clAtletasEquipeVisitante, __Parametros.CodEquipeB)

            lblEquipeA.Text = EquipeA.NOMTIME
            lblEquipeB.Text = EquipeB.NOMTIME

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Define os atletas que iniciarão o período com titularidade.
    ''' </summary>
    Private Sub btnAlterar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAlterar.Click

        Try
            ' A failed check returns before anything is added, so AtletasSelecionados stays
            ' unchanged and the form stays open.
            If Not ValidarAtletasSelecionados() Then
                Exit Sub
            End If

            For Each item As DataRowView In clAtletasEquipeCasa.SelectedItems
                ' The column was created as "Cod_Atleta". The DataRowView lookup ignores case when
                ' the name is unique, and the stored string is converted to Integer as it is
                ' added.
                _atletasSelecionados.Add(item("COD_ATLETA"))
            Next

            For Each item As DataRowView In clAtletasEquipeVisitante.SelectedItems
                _atletasSelecionados.Add(item("COD_ATLETA"))
            Next

            Me.Close()

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    Private Sub clAtletasEquipeCasa_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles clAtletasEquipeCasa.SelectedValueChanged
        Dim itensSelecionados As Integer = clAtletasEquipeCasa.SelectedItems.Count

        ' Shows the picks left against the limit, for example 3 selected gives 2. The label is not
        ' clamped, so 7 selected shows -2.
        lblRestanteEquipeCasa.Text = (_quantidadeMaximaSelecao - itensSelecionados)
    End Sub

    Private Sub clAtletasEquipeVisitante_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles clAtletasEquipeVisitante.SelectedValueChanged
        Dim itensSelecionados As Integer = clAtletasEquipeVisitante.SelectedItems.Count

        lblRestanteEquipeVisitante.Text = (_quantidadeMaximaSelecao - itensSelecionados)
    End Sub

#End Region

#Region "Métodos"

    ''' <summary>
    ''' Fills a list box with the lineup of one team for the current game. It leaves out
    ''' disqualified athletes and orders the rows by shirt number.
    ''' </summary>
    Private Sub BuscarAtletas(ByVal listBox As ListBox, ByVal codigoTime As Integer)
        Dim s As New csEscalacaojogo
        Dim Atleta As New csAtleta

        Dim _Jogadores = CType(ObterDataTable(), DataTable)
        Dim Lista = From EJ In s.GetDetail(String.Empty)
                   Join ATL In Atleta.GetDetail(String.Empty)
                   On EJ.CODATLETA Equals ATL.PKCODATLETA
                   Where EJ.CODJOGO = __Parametros.CodJogo _
                            And EJ.INDDESQUALIFICADO = False _
                            And EJ.CODTIME = codigoTime
                   Select EJ, ATL Order By EJ.NUMCAMISA

        ' Each display entry is the shirt number and name, for example a row with NUMCAMISA 7
        ' appears as "7 - " followed by the athlete's name. The athlete code is kept as the hidden
        ' value.
        For Each Reg In (From Ln In Lista Select Nom_Atleta = CStr(Ln.EJ.NUMCAMISA) & " - " & Ln.ATL.NOMATLETA, Cod_Atleta = Ln.EJ.CODATLETA)
            Dim newrow As DataRow = _Jogadores.NewRow
            newrow("Nom_Atleta") = Reg.Nom_Atleta
            newrow("Cod_Atleta") = Reg.Cod_Atleta
            _Jogadores.Rows.Add(newrow)
        Next

        listBox.DataSource = _Jogadores

        listBox.DisplayMember = "Nom_Atleta"
        listBox.ValueMember = "Cod_Atleta"

        ' Sorting is turned off so the shirt-number order from the query is kept rather than
        ' sorted alphabetically by the display text.
        listBox.Sorted = False

        ' The list starts with nothing selected, so each team's picks are made from scratch.
        listBox.ClearSelected()
    End Sub

    ''' <summary>
    ''' Both columns are strings, so the athlete code is read back as text and converted wherever it
    ''' is used.
    ''' </summary>
    Private Function ObterDataTable()
        Dim _DT As DataTable = New DataTable
        With _DT.Columns
            .Add("Nom_Atleta", Type.GetType("System.String"))
            .Add("Cod_Atleta", Type.GetType("System.String"))
        End With
        Return _DT
    End Function

    ''' <summary>
    ''' Retira o status de titularidade dos atletas de ambos os times
    ''' </summary>
    Private Sub RetirarTitularidadeAtletas()
        Dim _escalacao As New csEscalacaojogo()
        ' Loads the lineup rows for both teams. The filter text is built by concatenating the two
        ' codes, and the rows are then narrowed to the current game in memory.
        Dim lista As List(Of csEscalacaojogoFields) = _escalacao.GetDetail("cod_time in(" & codigoTimeA & "," & codigoTimeB & ")")

        Dim listaCodigos = (From jogador In lista
                           Where jogador.CODJOGO = __Parametros.CodJogo
                           Select jogador.PKCODESCALACAOJOGO)

        ' The same csEscalacaojogo instance is reloaded by primary key for each row, and then the
        ' starter flag is cleared and saved.
        For Each codigo As Integer In listaCodigos
            With _escalacao
                .GetDetail(codigo)
                .INDTITULAR = False
                .Submit()
            End With
        Next

    End Sub

    ''' <summary>
    ''' Registra a entrada dos atletas marcados como titulares, definindo o time e o tempo em que o atleta ingressou no jogo
    ''' </summary>
    Private Sub RegistrarEntradaAtletasSelecionados()
        Dim iTempoPeriodoAtual As Integer

        ' Periods 1 to 4 use the regular period length and any later stage uses the overtime
        ' length, both in seconds.
        If numEtapa <= 4 Then
            iTempoPeriodoAtual = __Parametros.iTempoPeriodo
        Else
            iTempoPeriodoAtual = __Parametros.iTempoProrrogacao
        End If

        ' Converts seconds to a clock string padded to two digits, for example 600 gives "10" and
        ' "00:10:00", while 300 gives "5", then "05" and "00:05:00".
        Dim minutosPeriodo As String = iTempoPeriodoAtual / 60
        Dim minutos As String = IIf(minutosPeriodo.ToString.Length = 1, "0", "") & minutosPeriodo
        Dim tempoJogo As String = "00:" & minutos & ":00"

        For Each item As DataRowView In clAtletasEquipeCasa.SelectedItems
            RegistrarEntradaAtleta(item("COD_ATLETA"), tempoJogo)
        Next

        For Each item As DataRowView In clAtletasEquipeVisitante.SelectedItems
            RegistrarEntradaAtleta(item("COD_ATLETA"), tempoJogo)
        Next
    End Sub

    ''' <summary>
    ''' Registra o ingresso de um atleta como titular no jogo
    ''' </summary>
    ''' <param name="codigoAtleta">Código do atleta selecionado como titular</param>
    ''' <param name="tempoJogo">Tempo em que o atleta ingressou no jogo</param>
    Private Sub RegistrarEntradaAtleta(ByVal codigoAtleta As Integer, ByVal tempoJogo As String)
        ' Writes a substitution record with this athlete entering at the start of the period, then
        ' marks the athlete's lineup row as a starter.
        Dim substituicao As New csSubstituicao()
        Dim escalacao As New csEscalacaojogo()

        With substituicao
            .LimpaVar()
            .CODJOGO = __Parametros.CodJogo
            .CODATLETAENTRADA = codigoAtleta
            .NUMETAPA = numEtapa
            .QTDTEMPOJOGADO = 0
            ' The game clock is stored as today's date joined to the tempoJogo text and parsed by
            ' CDate.
            .DATTEMPOJOGO = CDate(Format(Date.Today, "yyyy-MM-dd") & " " & tempoJogo)

            .DATCTRINCLUSAO = Date.Now
            .NOMCTRACESSO = "ESUMULA"
            .NOMCTRPROCESSO = "ESUMULA"
            .Submit()
        End With
        Dim lista As List(Of csEscalacaojogoFields) = escalacao.GetDetail("cod_atleta = " & codigoAtleta & " and cod_jogo = " & __Parametros.CodJogo)

        ' Only the first matching lineup row is flagged. If no row exists, the substitution record
        ' is still saved.
        If lista.Count > 0 Then
            With escalacao
                .GetDetail(lista(0).PKCODESCALACAOJOGO)
                .INDTITULAR = True
                .Submit()
            End With
        End If

    End Sub

    ''' <summary>
    ''' Valida se pelo menos 2 atletas e no máximo 5 atletas foram selecionados (para cada time)
    ''' </summary>
    Private Function ValidarAtletasSelecionados() As Boolean

        ' The home team is checked first, so a home failure skips the visitor check and its
        ' prompts.
        If Not ValidarAtletasMandanteSelecionados() Then
            Return False
        End If

        If Not ValidarAtletasVisitanteSelecionados() Then
            Return False
        End If

        Return True
    End Function

    ''' <summary>
    ''' Valida os atletas selecionados do time da casa (mínimo 2 atletas, máximo 5)
    ''' </summary>
    Private Function ValidarAtletasMandanteSelecionados() As Boolean
        Dim totalSelecionados As Integer = clAtletasEquipeCasa.SelectedItems.Count

        ' Exactly 5 passes with no prompt. Fewer than 2 or more than 5 is rejected, and 2 to 4
        ' asks for confirmation, so 3 selected gives the Yes/No question and No rejects.
        If totalSelecionados <> 5 Then
            If totalSelecionados < 2 Then
                MessageBox.Show("A Equipe Mandante precisa de, no mínimo, 2 jogadores para continuar em quadra - Equipe Mandante")
                Return False
            End If

            If totalSelecionados > 5 Then
                MsgBox("O número máximo de jogadores na quadra é de 5 atletas - Equipe Mandante!")
                Return False
            End If

            If MessageBox.Show("A Equipe Mandante escalou menos de 5 jogadores. Deseja continuar?", "5 jogadores", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
                Return False
            End If
        End If

        Return True
    End Function

    ''' <summary>
    ''' Valida os atletas selecionados do visitante (mínimo 2 atletas, máximo 5)
    ''' </summary>
    Private Function ValidarAtletasVisitanteSelecionados() As Boolean
        Dim totalSelecionados As Integer = clAtletasEquipeVisitante.SelectedItems.Count

        ' Same rules as the home team: 5 passes, fewer than 2 or more than 5 is rejected, and 2 to
        ' 4 asks for confirmation.
        If totalSelecionados <> 5 Then
            If totalSelecionados < 2 Then
                MessageBox.Show("A Equipe Visitante precisa de, no mínimo, 2 jogadores para continuar em quadra - Equipe Visitante")
                Return False
            End If

            If totalSelecionados > 5 Then
                MsgBox("O número máximo de jogadores na quadra é de 5 atletas - Equipe Visitante!")
                Return False
            End If

            If MessageBox.Show("A Equipe Visitante escalou menos de 5 jogadores. Deseja continuar?", "5 jogadores", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
                Return False
            End If
        End If

        Return True
    End Function

    Private Sub btnCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelar.Click
        ' The flag lets the caller tell a cancel apart from a confirmed selection, since both
        ' close the form.
        _cancelado = True
        Me.Close()
    End Sub

#End Region

End Class
