' A dialog that assigns a function either to a match official or to an affiliated professional for
' the current game, and records that choice in the escalation tables. The constructor overload
' fixes the mode. One overload stores the code in iCodOF, the other in iCodPF, and the other code
' stays zero. On load, the combo box is filled with the functions of the current sport modality
' for that mode. On save, the selected function is checked against per-modality quotas and
' duplicate rules; then AdicionaOficial or AdicionaProfissionalFiliado writes the row and the form
' closes. The game, modality and access name come from the shared __Parametros values.
Imports GALRANIA.Estudantes.ModuloEstudante

Public Class frmDefinirFuncao

#Region "Variáveis Formulário"
    Dim iCodTime As Integer = 0
    Dim frmIN As frmPreSumula
    ''' <summary>
    ''' Exactly one of these codes is non-zero after construction. The Load and Save handlers test
    ''' iCodOF first, so it decides the mode.
    ''' </summary>
    Dim iCodPF, iCodOF As Integer
#End Region

    ''' <summary>
    ''' This overload is chosen when the last argument is a csEscalaoficial, and it puts the form in
    ''' official mode. iCodEquipe is kept for the team-based checks used in professional mode.
    ''' </summary>
    Public Sub New(ByVal iCodEquipe As Integer, ByRef frmInput As Form, ByVal iCod As Integer, _
                   ByVal dbEscalaOficial As GALRANIA.Dados.csEscalaoficial)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        iCodTime = iCodEquipe
        frmIN = frmInput
        iCodOF = iCod
        iCodPF = 0

    End Sub

    ''' <summary>
    ''' This is professional mode. iCod becomes the affiliated professional's code, and iCodOF is
    ''' zeroed so the official branches are skipped.
    ''' </summary>
    Public Sub New(ByVal iCodEquipe As Integer, ByRef frmInput As Form, ByVal iCod As Integer, _
                   ByVal dbEscalacaoProfissional As GALRANIA.Dados.csEscalacaoprofissional)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        iCodTime = iCodEquipe
        frmIN = frmInput
        iCodOF = 0
        iCodPF = iCod

    End Sub

    Private Sub frmAdicionaProfissional_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' If iCod was passed as zero to either constructor, neither branch runs and the combo box
        ' stays empty.
        If iCodOF <> 0 Then  'se for oficial
            Dim dbFuncaoOficial As New GALRANIA.Dados.csFuncaooficial
            Dim dbFuncao = From FT In dbFuncaoOficial.GetDetail _
                           Where FT.CODMODALIDADEESPORTIVA = MGlobal.__Parametros.CodModalidade _
                           Select FT.PKCODFUNCAOOFICIAL, FT.NOMFUNCAOOFICIAL

            ' The query is copied into a two-column table so the combo box can bind value (the
            ' function key) and text (the function name).
            Dim dt As New DataTable
            With dt.Columns
                .Add("value", Type.GetType("System.Int32"))
                .Add("text", Type.GetType("System.String"))
            End With

            For Each I In dbFuncao
                Dim dr As DataRow
                dr = dt.NewRow

                dr("value") = I.PKCODFUNCAOOFICIAL
                dr("text") = I.NOMFUNCAOOFICIAL

                dt.Rows.Add(dr)
            Next

            ' The data source is cleared before Items.Clear because WinForms does not allow
            ' editing Items while a data source is bound.
            cmbFuncao.DataSource = Nothing
            cmbFuncao.Items.Clear()
            cmbFuncao.DataSource = dt
            cmbFuncao.ValueMember = "value"
            cmbFuncao.DisplayMember = "text"

        ElseIf iCodPF <> 0 Then  'se for profissional filiado
            Dim dbFuncaoTecnica As New GALRANIA.Dados.csFuncaotecnica
            ' This follows the same flow as the official branch, but reads technical functions
            ' with their own key and name columns.
            Dim dbFuncao = From FT In dbFuncaoTecnica.GetDetail _
                           Where FT.CODMODALIDADEESPORTIVA = MGlobal.__Parametros.CodModalidade _
                           Select FT.PKCODFUNCAOTECNICA, FT.NOMFUNCAOTECNICA

            Dim dt As New DataTable
            With dt.Columns
                .Add("value", Type.GetType("System.Int32"))
                .Add("text", Type.GetType("System.String"))
            End With

            For Each I In dbFuncao
                Dim dr As DataRow
                dr = dt.NewRow

                dr("value") = I.PKCODFUNCAOTECNICA
                dr("text") = I.NOMFUNCAOTECNICA

                dt.Rows.Add(dr)
            Next

            cmbFuncao.DataSource = Nothing
            cmbFuncao.Items.Clear()
            cmbFuncao.DataSource = dt
            cmbFuncao.ValueMember = "value"
            cmbFuncao.DisplayMember = "text"
        End If

    End Sub

    Private Sub btnSalvar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSalvar.Click
        Try
            If iCodOF <> 0 Then 'se for oficial
                Dim dbModalidade As New GALRANIA.Dados.csModalidadeesportiva
                Dim dbEscala As New GALRANIA.Dados.csEscalaArbitragem
                Dim dbEscalaOficial As New GALRANIA.Dados.csEscalaoficial

                Dim dbFuncao As New GALRANIA.Dados.csFuncaooficial
                ' SelectedValue is the function key bound through ValueMember. The INDARBITRO and
                ' PKCODFUNCAOOFICIAL fields read below are taken from this object after this call.
                dbFuncao.GetDetail(cmbFuncao.SelectedValue)

                dbModalidade.GetDetail(MGlobal.__Parametros.CodModalidade)

                'se o objetivo dessa função não for árbitro ou marcador
                'não há mais a necessidade das checagens abaixo
                If dbFuncao.INDARBITRO = True Then

                    ' This counts the officials already on this game's escalations whose function
                    ' also has INDARBITRO set, so only flagged functions count against the quota.
                    Dim qEscalaOficial = From EO In dbEscalaOficial.GetDetail() _
                        Join EA In dbEscala.GetDetail() On EO.CODESCALAARBITRAGEM Equals EA.PKCODESCALAARBITRAGEM _
                        Join FO In dbFuncao.GetDetail() On EO.CODFUNCAOOFICIAL Equals FO.PKCODFUNCAOOFICIAL _
                        Where EA.CODJOGO = __Parametros.CodJogo And FO.INDARBITRO = dbFuncao.INDARBITRO

                    'checa número de oficiais
                    If qEscalaOficial.Count + 1 > dbModalidade.QTDMAXOFICIAIS Then
                        ' This is reached when adding one more official would exceed the modality
                        ' limit. With QTDMAXOFICIAIS = 3 and three counted, 3 + 1 = 4 > 3, so the
                        ' save is blocked. With two counted, 3 > 3 is false and the save
                        ' continues.
                        MessageBox.Show("Apenas " & dbModalidade.QTDMAXOFICIAIS & " oficiais podem ser convocados para " & _
                                        "o jogo.", "Oficiais já inseridos!", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit Sub
                    End If

                    'checa se já existe oficial com a função
                    Dim qEscalaArbitragem = dbEscala.GetDetail("cod_jogo = " & __Parametros.CodJogo)

                    ' The duplicate-function check needs the game's escalation key. With no
                    ' escalation yet, no official can hold the function, so the check is skipped.
                    ' Only the first escalation returned is examined.
                    If qEscalaArbitragem.Count > 0 Then
                        Dim qFuncaoOficial = dbEscalaOficial.GetDetail("cod_funcao_oficial = " & dbFuncao.PKCODFUNCAOOFICIAL & _
                        " and cod_escala_arbitragem = " & qEscalaArbitragem(0).PKCODESCALAARBITRAGEM)

                        If qFuncaoOficial.Count > 0 Then
                            MessageBox.Show("Já existe um oficial escalado com essa função.")
                            Exit Sub
                        End If
                    End If
                End If

                ' This is reached without any check for functions without INDARBITRO, and for
                ' referee functions once both checks pass.
                AdicionaOficial(iCodOF, cmbFuncao.SelectedValue)

            ElseIf iCodPF <> 0 Then 'se for profissional filiado

                Dim dbEscalaProfissional As New GALRANIA.Dados.csEscalacaoprofissional
                Dim dbModalidade As New GALRANIA.Dados.csModalidadeesportiva
                dbModalidade.GetDetail(MGlobal.__Parametros.CodModalidade)

                'conta quantos profissionais do time já estão cadastrados
                Dim qEscala = (From EP In dbEscalaProfissional.GetDetail _
                              Where EP.CODJOGO = __Parametros.CodJogo _
                              And EP.CODTIME = iCodTime).Count

                'verifica se já estourou o máximo de profissionais
                If qEscala + 1 > dbModalidade.QTDMAXPROFISSIONAIS Then
                    ' This applies the same quota rule as for officials, but per team. With
                    ' QTDMAXPROFISSIONAIS = 12 and 12 of this team already in the game, 13 > 12
                    ' shows this message and stops.
                    MessageBox.Show("Você pode escalar no máximo " & dbModalidade.QTDMAXPROFISSIONAIS & " profissionais!", _
                                    "Erro", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If

                Dim dbFuncao As New GALRANIA.Dados.csFuncaotecnica
                dbFuncao.GetDetail(cmbFuncao.SelectedValue)

                ' These function names may be held by only one professional per team and game; any
                ' other function can be repeated.
                Dim funcoesToCheck As New List(Of String)
                funcoesToCheck.Add("técnico")
                funcoesToCheck.Add("tecnico")
                funcoesToCheck.Add("treinador")
                funcoesToCheck.Add("assistente técnico")
                funcoesToCheck.Add("assistente tecnico")

                ' The name goes through RetiraAcentuacao, Trim and ToLower before the lookup.
                ' List.Contains compares whole strings, so a longer title that merely contains one
                ' of these words is not restricted.
                Dim nomeFuncao = MRelatoriosBasquete.RetiraAcentuacao(dbFuncao.NOMFUNCAOTECNICA).Trim.ToLower

                'se a função for uma função de check (ex: técnico)
                If funcoesToCheck.Contains(nomeFuncao) And qEscala > 0 Then

                    ' This runs only when the team already has someone in the game, since
                    ' otherwise no duplicate can exist. It looks for a row with this team, this
                    ' game and the same function key.
                    Dim qEscalaTecnicos = From EP In dbEscalaProfissional.GetDetail _
                                          Join FT In dbFuncao.GetDetail _
                                          On EP.CODFUNCAOTECNICA Equals FT.PKCODFUNCAOTECNICA _
                                          Where EP.CODJOGO = __Parametros.CodJogo _
                                          And FT.PKCODFUNCAOTECNICA = cmbFuncao.SelectedValue _
                                          And EP.CODTIME = iCodTime

                    If qEscalaTecnicos.Count > 0 Then
                        MessageBox.Show("Já existe um profissional escalado para essa função!", _
                                "Erro", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit Sub
                    End If

                    ' Both paths end in the same insert; the restricted path only adds the
                    ' duplicate check first.
                    AdicionaProfissionalFiliado(iCodPF, cmbFuncao.SelectedValue)

                Else 'caso contrário
                    AdicionaProfissionalFiliado(iCodPF, cmbFuncao.SelectedValue)
                End If
            End If

            ' This is reached only when no check returned early, so a rejected choice leaves the
            ' dialog open for another selection.
            Me.Close()

        Catch ex As Exception
            ' The handler name and the value of Erl() are added to the message, which goes through
            ' TrataErro, and the result is thrown to the caller of the event.
            Throw New Exception(GALRANIA.Tools.Properties.TrataErro(New Exception(ex.Message & " - btnSalvar_Click - linha: " & Erl())))
        End Try
    End Sub

    Private Sub AdicionaProfissionalFiliado(ByVal iCodProfissionalFiliado As Integer, ByVal iCodFuncaoTecnica As Integer)
        Try
            Dim dbEscalaProfissional As New GALRANIA.Dados.csEscalacaoprofissional

            With dbEscalaProfissional
                ' The row records the game, professional, function, team and audit fields, with
                ' the process name fixed to ESUMULA. LimpaVar is called before any field is
                ' assigned, and Submit is called after all of them.
                .LimpaVar()

                .CODJOGO = __Parametros.CodJogo
                .CODPROFISSIONALFILIADO = iCodProfissionalFiliado
                .CODFUNCAOTECNICA = iCodFuncaoTecnica
                .DATCTRINCLUSAO = Date.Now()
                .NOMCTRACESSO = __Parametros.NomAcesso
                .NOMCTRPROCESSO = "ESUMULA"
                .CODTIME = iCodTime
                .Submit()
            End With

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Private Sub AdicionaOficial(ByVal iCodOficial As Integer, ByVal iCodFuncaoOficial As Integer)
        Try

            'checa se existe uma escala de arbitragem para o jogo
            Dim dbEscala As New GALRANIA.Dados.csEscalaArbitragem
            Dim dbEscalaOficial As New GALRANIA.Dados.csEscalaoficial

            ' The first official for a game creates the arbitration escalation; later officials
            ' reuse the first one found.
            Dim qEscalaOficial = dbEscala.GetDetail("cod_jogo = " & __Parametros.CodJogo)

            'caso não exista uma escala de arbitragem para o jogo, adiciona uma
            If qEscalaOficial.Count = 0 Then
                With dbEscala
                    .LimpaVar()
                    .CODJOGO = __Parametros.CodJogo
                    .NOMCTRACESSO = __Parametros.NomAcesso
                    .NOMCTRPROCESSO = "ESUMULA"
                    .DATCTRINCLUSAO = Date.Now()
                    .Submit()
                End With
            Else
                ' This loads the existing escalation into dbEscala, so both branches leave its key
                ' in PKCODESCALAARBITRAGEM for the insert below. In the create branch, that key is
                ' read straight after Submit.
                dbEscala.GetDetail(qEscalaOficial(0).PKCODESCALAARBITRAGEM)
            End If

            'adiciona o oficial
            With dbEscalaOficial
                .LimpaVar()
                .CODOFICIAL = iCodOficial
                .CODESCALAARBITRAGEM = dbEscala.PKCODESCALAARBITRAGEM
                .CODFUNCAOOFICIAL = iCodFuncaoOficial
                .DATCTRINCLUSAO = Date.Now
                ' New officials are recorded as present by default.
                .indpresente = True
                .NOMCTRPROCESSO = "ESUMULA"
                .NOMCTRACESSO = __Parametros.NomAcesso
                .Submit()
            End With

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Private Sub btnCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelar.Click
        ' Closes without writing anything.
        Me.Close()
    End Sub

    ''' <summary>
    ''' These four mouse handlers show a hand cursor while the pointer is over either button and
    ''' restore the default cursor when it leaves.
    ''' </summary>
    Private Sub btnSalvar_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSalvar.MouseEnter
        Cursor = Cursors.Hand
    End Sub

    Private Sub btnCancelar_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancelar.MouseEnter
        Cursor = Cursors.Hand
    End Sub

    Private Sub btnCancelar_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancelar.MouseLeave
        Cursor = Cursors.Default
    End Sub

    Private Sub btnSalvar_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSalvar.MouseLeave
        Cursor = Cursors.Default
    End Sub

End Class
