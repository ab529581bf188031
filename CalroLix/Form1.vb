' Lists affiliate records joined to their federation in a list view, and edits them in a panel
' that takes turns with the list on screen. MontaGrid rebuilds the list at load and after each
' save or delete, and CarregaCombo binds the federation choices used by the edit panel. Editing
' loads a record by the code in the selected row's first column. lblCodigo carries state from
' opening the panel to saving: empty means a new record, otherwise an existing one.
Imports GALRANIA.Dados


Public Class Form1

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        MontaGrid()
        CarregaCombo()
    End Sub
    Private Sub CarregaCombo()

        Dim objFederacao As New csFederacao
        ' GetDetail with an empty filter returns the whole federation list. PKCODFEDERACAO is the
        ' bound value, so SelectedValue can later be set from a record's CODFEDERACAO.
        cmbFederacao.DataSource = objFederacao.GetDetail(String.Empty)
        cmbFederacao.ValueMember = "PKCODFEDERACAO"
        cmbFederacao.DisplayMember = "NOMRAZAOSOCIAL"
    End Sub
    Private Sub MontaGrid()

        '... Nova sintaxe para consulta usando LINQ
        Dim objFiliado As New csFiliado
        Dim objFederacao As New csFederacao
        Dim listaFiliado = objFiliado.GetDetail(String.Empty)
        ' Makes one federation lookup per affiliate, filtered by that affiliate's code. It keeps
        ' pairs whose codes match and whose corporate name contains PREF anywhere, since Like uses
        ' * wildcards, and sorts them by that name.
        Dim listaJoin = (From filiado In listaFiliado From federacao In objFederacao.GetDetail("cod_federacao = " & filiado.CODFEDERACAO) Where filiado.CODFEDERACAO = federacao.PKCODFEDERACAO And filiado.NOMRAZAOSOCIAL Like "*PREF*" Select filiado.PKCODFILIADO, NOMFILIADO = filiado.NOMRAZAOSOCIAL, NOMFEDERACAO = federacao.NOMFANTASIA Order By NOMFILIADO)

        lvRegistros.Items.Clear()
        For Each item In listaJoin
            ' The code goes in the first column because the edit and delete handlers read it back
            ' from the item's Text.
            lvRegistros.Items.Add(New ListViewItem(New String() {CStr(item.PKCODFILIADO), item.NOMFILIADO, item.NOMFEDERACAO}))
        Next

    End Sub
    Private Sub lvRegistros_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvRegistros.DoubleClick
        btnAlterar_Click(sender, e)
    End Sub
    Private Sub lvRegistros_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvRegistros.SelectedIndexChanged
        btnAlterar.Enabled = lvRegistros.SelectedItems.Count() <> 0
        btnDeletar.Enabled = lvRegistros.SelectedItems.Count() <> 0
    End Sub
    Private Sub btnAlterar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAlterar.Click
        If lvRegistros.SelectedItems.Count() = 0 Then
            MsgBox("Você precisa selecionar o registro a ser alterado.")
        Else
            Dim objFiliado As New csFiliado
            objFiliado.GetDetail(CInt(lvRegistros.SelectedItems(0).Text))
            ' A zero key after loading is treated as the record not being found.
            If objFiliado.PKCODFILIADO = 0 Then
                MsgBox("Não foi possível localizar o registro selecionado.")
            Else
                With objFiliado
                    lblCodigo.Text = CStr(.PKCODFILIADO)
                    txtRazaoSocial.Text = .NOMRAZAOSOCIAL
                    txtNome.Text = .NOMFANTASIA
                    ' This works because the combo's ValueMember is the federation key.
                    cmbFederacao.SelectedValue = .CODFEDERACAO
                End With
                gbAlteracao.Visible = True
                gbListar.Visible = False
            End If
        End If

    End Sub

    Private Sub btnDeletar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeletar.Click

        If lvRegistros.SelectedItems.Count() = 0 Then
            MsgBox("Você precisa selecionar o registro a ser excluído.")
        Else
            If MsgBox("Deseja realmente excluir o registro selecionado?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                Exit Sub
            End If
            Dim objFiliado As New csFiliado

            ' The row is loaded by its code so that DeleteRecord and Submit act on that record.
            ' The list is rebuilt afterwards.
            objFiliado.GetDetail(CInt(lvRegistros.SelectedItems(0).Text))
            objFiliado.DeleteRecord()
            objFiliado.Submit()
            MontaGrid()
        End If
    End Sub

    Private Sub btnSalvar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSalvar.Click
        Dim objFiliado As New csFiliado
        With objFiliado
            ' An empty code label, as set by btnNovo, means insert. Otherwise the record is
            ' reloaded from the list row that is still selected, and its fields are then
            ' overwritten.
            If lblCodigo.Text = String.Empty Then
                .LimpaVar()
            Else
                .GetDetail(CInt(lvRegistros.SelectedItems(0).Text))
            End If
            .NOMRAZAOSOCIAL = txtRazaoSocial.Text
            .NOMFANTASIA = txtNome.Text
            .CODFEDERACAO = CInt(cmbFederacao.SelectedValue)
        End With
        objFiliado.Submit()
        MontaGrid()

        gbAlteracao.Visible = False
        gbListar.Visible = True
    End Sub
    Private Sub btnNovo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNovo.Click
        gbAlteracao.Visible = True
        gbListar.Visible = False
        lblCodigo.Text = String.Empty
    End Sub

    Private Sub btnCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelar.Click
        gbAlteracao.Visible = False
        gbListar.Visible = True
    End Sub
End Class
