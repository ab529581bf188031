' Colours red the visiting-team grid rows for athletes with a pending punishment once data binding
' finishes, and gives the buttons hover feedback: a hand cursor and, for the image buttons, a
' mouseover background that the leave handler swaps back. The highlight runs one lookup chain per
' athlete row: escalation by athlete code, then that escalation's detail, then the punishment list
' filtered to the athlete.
Imports GALRANIA.Dados
Imports System.ServiceModel
Imports System.ServiceModel.Description
Imports CalroLix.WsESumula
Imports System.Drawing.Imaging
Partial Public Class frmListarJogos
    Inherits System.Windows.Forms.Form

    Private Sub dgvProfissionaisVisitante_DataBindingComplete(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewBindingCompleteEventArgs) Handles dgvProfissionaisVisitante.DataBindingComplete
        Try

            ' The index tracks the current row because the loop variable itself is never read.
            Dim count = 0
            For Each row In dgvProfissionaisVisitante.Rows
                ' Only rows whose third bound column trims and lower-cases to "atleta" are
                ' checked; other rows keep their colours.
                If CType(dgvProfissionaisVisitante.Rows(count).DataBoundItem, DataRowView).Item(2).ToString.Trim.ToLower = "atleta" Then
                    Dim jxs As New GALRANIA.Dados.csEscalacaojogo
                    ' The athlete code from the first bound column is parsed with CLng, so a
                    ' non-numeric value throws and lands in the Catch below.
                    Dim jx = jxs.GetDetail(" cod_atleta = " & CLng(CType(dgvProfissionaisVisitante.Rows(count).DataBoundItem, DataRowView).Item(0).ToString()).ToString())
                    If jx.Count > 0 Then
                        Dim ptc As New GALRANIA.Dados.csPunicao
                        ' The return value is discarded; the filter below reads jxs.CODATLETA
                        ' after this call.
                        jxs.GetDetail(jx.Item(0).PKCODESCALACAOJOGO)
                        ' A punishment counts as pending when it has games or days left and is
                        ' neither absolved nor served; only those three fields are projected.
                        Dim ptcs = ptc.GetDetail("").Where(Function(PA) PA.CODATLETA = jxs.CODATLETA And (PA.QTDDIA > 0 Or PA.QTDJOGO > 0) And PA.INDABSOLVIDO = False And PA.INDCUMPRIDA = False).[Select](Function(PA) New With {PA.QTDJOGO, PA.QTDDIA, PA.DATCTRINCLUSAO})
                        For Each pt In ptcs

                            ' Game-based punishments mark the row unconditionally, and Exit For
                            ' skips the athlete's remaining punishments once the row is red.
                            If pt.QTDJOGO > 0 Then
                                For Each cod In dgvProfissionaisVisitante.Rows(count).Cells
                                    cod.Style.ForeColor = System.Drawing.Color.Red
                                Next
                                Exit For
                            ElseIf pt.QTDDIA > 0 Then
                                ' Day-based punishments stay active until inclusion date plus
                                ' QTDDIA: included on the 10th with 3 days, the row is red until
                                ' the same time on the 13th.
                                If Date.Now <= DateAdd(DateInterval.Day, pt.QTDDIA, pt.DATCTRINCLUSAO) Then
                                    For Each cod In dgvProfissionaisVisitante.Rows(count).Cells
                                        cod.Style.ForeColor = System.Drawing.Color.Red
                                    Next
                                    Exit For
                                End If
                            End If
                        Next

                    End If
                End If
                count = count + 1
            Next
        Catch ex As Exception
            ' The inner exception's message is preferred when present; any failure ends the whole
            ' loop, so later rows stay uncoloured.
            MessageBox.Show("Erro! - " & If(ex.InnerException IsNot Nothing, ex.InnerException.Message, ex.Message).ToString())
        End Try
    End Sub

    Private Sub btnWO_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnWO.MouseEnter
        ' The hand cursor is set on the form, not the button, and MouseLeave restores the default.
        Me.Cursor = Cursors.Hand
    End Sub

    Private Sub btnWO_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnWO.MouseLeave
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub btnIniciarJogo_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnIniciarJogo.MouseEnter
        Me.Cursor = Cursors.Hand
    End Sub

    Private Sub btnIniciarJogo_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnIniciarJogo.MouseLeave
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub btnValidarPreSumulaB_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnValidarPreSumulaB.MouseEnter
        Me.Cursor = Cursors.Hand
        ' Each enter handler swaps in the mouseover image, and the paired leave handler restores
        ' the normal one.
        Me.btnValidarPreSumulaB.BackgroundImage = My.Resources.btn_validar_presumula_equipe_b_mouseover
    End Sub

    Private Sub btnValidarPreSumulaB_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnValidarPreSumulaB.MouseLeave
        Me.Cursor = Cursors.Default
        Me.btnValidarPreSumulaB.BackgroundImage = My.Resources.btn_validar_presumula_equipe_b
    End Sub

    Private Sub btnValidarPreSumulaA_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnValidarPreSumulaA.MouseEnter
        Me.Cursor = Cursors.Hand
        Me.btnValidarPreSumulaA.BackgroundImage = My.Resources.btn_validar_presumula_equipe_a_mouseover

    End Sub

    Private Sub btnValidarPreSumulaA_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnValidarPreSumulaA.MouseLeave
        Me.Cursor = Cursors.Default
        Me.btnValidarPreSumulaA.BackgroundImage = My.Resources.btn_validar_presumula_equipe_a
    End Sub

    Private Sub btnEditarPreSumulaVisitant_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnEditarPreSumulaVisitant.MouseEnter
        Me.Cursor = Cursors.Hand
        Me.btnEditarPreSumulaVisitant.BackgroundImage = My.Resources.btn_editar_equipe_b_mouseover
    End Sub

    Private Sub btnEditarPreSumulaVisitant_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnEditarPreSumulaVisitant.MouseLeave
        Me.Cursor = Cursors.Default
        Me.btnEditarPreSumulaVisitant.BackgroundImage = My.Resources.btn_editar_equipe_b
    End Sub

    Private Sub btnEditarPreSumulaCasa_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnEditarPreSumulaCasa.MouseEnter
        Me.Cursor = Cursors.Hand
        Me.btnEditarPreSumulaCasa.BackgroundImage = My.Resources.btn_editar_equipe_a_mouseover
    End Sub

    Private Sub btnEditarPreSumulaCasa_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnEditarPreSumulaCasa.MouseLeave
        Me.Cursor = Cursors.Default
        Me.btnEditarPreSumulaCasa.BackgroundImage = My.Resources.btn_editar_equipe_a
    End Sub

    Private Sub btnEditarOficiais_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnEditarOficiais.MouseLeave
        Me.Cursor = Cursors.Default
        Me.btnEditarOficiais.BackgroundImage = My.Resources.btn_editar_oficiais
    End Sub

    Private Sub btnEditarOficiais_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnEditarOficiais.MouseEnter
        Me.Cursor = Cursors.Hand
        Me.btnEditarOficiais.BackgroundImage = My.Resources.btn_editar_oficiais_mouseover
    End Sub

    ''' <summary>
    ''' Unlike the other handlers, these two carry no Handles clause, so they run only when attached
    ''' with AddHandler.
    ''' </summary>
    Private Sub btnCarregarJogo_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.Cursor = Cursors.Hand
        Me.btnCarregarJogo.BackgroundImage = My.Resources.fundo_btn_carregar_mouseover
    End Sub

    Private Sub btnCarregarJogo_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.Cursor = Cursors.Default
        Me.btnCarregarJogo.BackgroundImage = My.Resources.fundo_btn_carregar
    End Sub
End Class
