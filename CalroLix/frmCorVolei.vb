' Lets the user pick a uniform colour for each of the two teams in the current game, plus a
' separate colour for each team's libero. Each side has thirteen colour swatches. A click on a
' swatch goes through DefineImagemA or DefineImagemB, which fill the team slot first and then the
' libero slot, and record a colour name taken from the swatch's control name. Clicking a filled
' slot empties its image so another swatch can go there. The save button needs all four slots and
' all four names set. It then opens frmInputVlb with the four names in the same MDI container and
' closes this form.
Imports GALRANIA.Tools.Properties
Imports GALRANIA.Dados
Imports GALRANIA.Tools
Imports GALRANIA.Dados.csJogoItem.COD.JogoItem
Imports GALRANIA.Dados.csEventoSumula.COD.eventoSumula
Imports GALRANIA.Dados.csEventoSumula.COD.tpEvento
Imports GALRANIA.Dados.csJogo.COD.status
Imports GALRANIA.Dados.csResultItem.COD.TpResultItem
Imports GALRANIA.Dados.csEventoSumula.COD.periodo
Imports GALRANIA.Data.Bases.cConexao.GereConexao

Public Class frmCorVolei

    ''' <summary>
    ''' Holds the thirteen team A swatches, filled in the load handler in alphabetical colour order.
    ''' </summary>
    Private lPbsA As New List(Of PictureBox)
    ''' <summary>
    ''' Holds the thirteen team B swatches, filled in the same order as the team A list.
    ''' </summary>
    Private lPbsB As New List(Of PictureBox)
    ''' <summary>
    ''' Colour name of team A's uniform, set together with pbTimeA's image. Clearing the slot image
    ''' leaves this value as it was until another swatch replaces it.
    ''' </summary>
    Private sTimeA As String = String.Empty
    Private sTimeB As String = String.Empty
    ''' <summary>
    ''' Colour name of team A's libero, set together with pbLiberoA's image and kept when that image
    ''' is cleared.
    ''' </summary>
    Private sLiberoA As String = String.Empty
    Private sLiberoB As String = String.Empty

    ''' <summary>
    ''' Fills team A's first empty slot with the chosen swatch: the uniform slot first, then the
    ''' libero slot only once the uniform slot already has an image. Emptiness is judged by the
    ''' slot's BackgroundImage, not by the stored name.
    ''' </summary>
    Private Sub DefineImagemA(ByVal pbEscolhido As PictureBox)
        Try
            If IsNothing(pbTimeA.BackgroundImage) Then
                pbTimeA.BackgroundImage = pbEscolhido.BackgroundImage
                ' Keeps the text after the last "pb" in the control name and drops its final
                ' character, the side letter. For example, pbVerdeClaroA splits into "" and
                ' "VerdeClaroA", and removing the last character gives "VerdeClaro".
                sTimeA = Split(pbEscolhido.Name, "pb")(Split(pbEscolhido.Name, "pb").Length - 1).Remove(Split(pbEscolhido.Name, "pb")(Split(pbEscolhido.Name, "pb").Length - 1).Length - 1, 1)
            ElseIf IsNothing(pbLiberoA.BackgroundImage) Then
                ' Reached only when the uniform slot is already filled, so the libero colour is
                ' always the second pick for this side.
                pbLiberoA.BackgroundImage = pbEscolhido.BackgroundImage
                sLiberoA = Split(pbEscolhido.Name, "pb")(Split(pbEscolhido.Name, "pb").Length - 1).Remove(Split(pbEscolhido.Name, "pb")(Split(pbEscolhido.Name, "pb").Length - 1).Length - 1, 1)
            Else
                ' Both slots are full. The user must click pbTimeA or pbLiberoA to empty one
                ' before a new pick can land.
                MessageBox.Show("Desfaça alguma escolha antes de escolher outra cor.")
            End If
        Catch ex As Exception
            ' Whatever is thrown here is caught by the calling swatch handler, which shows it in
            ' an error box.
            Throw New Exception(ex.InnerException.Message.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Does for team B what DefineImagemA does for team A, using pbTimeB and pbLiberoB and storing
    ''' into sTimeB and sLiberoB.
    ''' </summary>
    Private Sub DefineImagemB(ByVal pbEscolhido As PictureBox)
        Try
            If IsNothing(pbTimeB.BackgroundImage) Then
                pbTimeB.BackgroundImage = pbEscolhido.BackgroundImage
                ' Same name derivation as for team A. For example, pbBrancoB gives "BrancoB" after
                ' the split and "Branco" after dropping the trailing letter.
                sTimeB = Split(pbEscolhido.Name, "pb")(Split(pbEscolhido.Name, "pb").Length - 1).Remove(Split(pbEscolhido.Name, "pb")(Split(pbEscolhido.Name, "pb").Length - 1).Length - 1, 1)
            ElseIf IsNothing(pbLiberoB.BackgroundImage) Then
                ' Filled only after pbTimeB already holds an image, so the first B pick is always
                ' the uniform and the second the libero.
                pbLiberoB.BackgroundImage = pbEscolhido.BackgroundImage
                sLiberoB = Split(pbEscolhido.Name, "pb")(Split(pbEscolhido.Name, "pb").Length - 1).Remove(Split(pbEscolhido.Name, "pb")(Split(pbEscolhido.Name, "pb").Length - 1).Length - 1, 1)
            Else
                MessageBox.Show("Desfaça alguma escolha antes de escolher outra cor.")
            End If
        Catch ex As Exception
            Throw New Exception(ex.InnerException.Message.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Runs once when the form opens. It shows the two team names for the game in
    ''' __Parametros.CodJogo and builds the two swatch lists.
    ''' </summary>
    Private Sub frmCorVolei_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            'TIMEs
            Dim objJogo As New csJogo
            Dim objTime As New csTime
            ' Loads the game record so its two team codes can be read through the csJogoFields
            ' view.
            objJogo.GetDetail(__Parametros.CodJogo)
            objTime.GetDetail(CType(objJogo, csJogoFields).CODEQUIPEA)
            ' The same csTime object is reloaded for team B next, so team A's name must be copied
            ' to the label before the second GetDetail call.
            lblTimeA.Text = CType(objTime, csTimeFields).NOMTIME
            objTime.GetDetail(CType(objJogo, csJogoFields).CODEQUIPEB)
            lblTimeB.Text = CType(objTime, csTimeFields).NOMTIME

            'ARRAY ABERTO A -> Equipe A (Mandante)
            With lPbsA
                .Add(pbAmareloA)
                .Add(pbAzulA)
                .Add(pbAzulClaroA)
                .Add(pbBrancoA)
                .Add(pbCinzaA)
                .Add(pbLaranjaA)
                .Add(pbMarromA)
                .Add(pbPretoA)
                .Add(pbRosaA)
                .Add(pbRoxoA)
                .Add(pbVerdeA)
                .Add(pbVerdeClaroA)
                .Add(pbVermelhoA)
            End With

            'ARRAY ABERTO B -> Equipe B (Visitante)
            With lPbsB
                .Add(pbAmareloB)
                .Add(pbAzulB)
                .Add(pbAzulClaroB)
                .Add(pbBrancoB)
                .Add(pbCinzaB)
                .Add(pbLaranjaB)
                .Add(pbMarromB)
                .Add(pbPretoB)
                .Add(pbRosaB)
                .Add(pbRoxoB)
                .Add(pbVerdeB)
                .Add(pbVerdeClaroB)
                .Add(pbVermelhoB)
            End With

        Catch ex As Exception
            ' Any failure while loading names or building the lists is passed to TrataErro and
            ' shown. Erl adds the runtime's reported error position to the text.
            MessageBox.Show(CStr(TrataErro(New Exception(ex.Message & " - frmInicioSet_Load" & " - linha: " & Erl))), "Equipe A", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Checks that all four colours are chosen before handing them on. On success it opens the next
    ''' form and closes this one.
    ''' </summary>
    Private Sub brnSalvar_Click(sender As Object, e As EventArgs) Handles brnSalvar.Click
        Try
            ' Or evaluates all four checks. Any slot without an image blocks saving, even if its
            ' name string still holds an earlier colour.
            If IsNothing(pbTimeA.BackgroundImage) _
            Or IsNothing(pbTimeB.BackgroundImage) _
            Or IsNothing(pbLiberoA.BackgroundImage) _
            Or IsNothing(pbLiberoB.BackgroundImage) Then
                MessageBox.Show("É necessário escolher uma cor para cada time.", "Erro", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ElseIf Not sTimeA = String.Empty And Not sTimeB = String.Empty And Not sLiberoA = String.Empty And Not sLiberoB = String.Empty Then
                ' The next form receives only colour names such as "Azul" or "VerdeClaro", in the
                ' order team A, team B, libero A, libero B.
                Dim frmNew As New frmInputVlb(sTimeA, sTimeB, sLiberoA, sLiberoB)
                ' Attaches the new form to the same MDI container as this one before it is shown.
                frmNew.MdiParent = ParentForm
                ' The success message is modal, so the next form appears and this one closes only
                ' after the user confirms it.
                MessageBox.Show("Cores cadastradas com sucesso.", "Cores Cadastradas", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                frmNew.Show()
                ' Closing this form discards all picks, so the four names must already be passed
                ' to frmInputVlb at this point.
                Me.Close()
            Else
                MessageBox.Show("É necessário escolher uma cor para cada time.", "Erro", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        Catch ex As Exception
            MessageBox.Show(CStr(TrataErro(New Exception(ex.Message & " - brnSalvar_Click" & " - linha: " & Erl))), "Equipe A", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Each team A swatch handler passes its own PictureBox to DefineImagemA. An exception thrown
    ''' there is reported with the "Escolha de Cor" caption instead of ending the form.
    ''' </summary>
    Private Sub pbVermelhoA_Click(sender As Object, e As EventArgs) Handles pbVermelhoA.Click
        Try
            DefineImagemA(pbVermelhoA)
        Catch ex As Exception
            MessageBox.Show(CStr(TrataErro(New Exception(ex.Message & " - pb_Click" & " - linha: " & Erl))), "Escolha de Cor", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub pbRosaA_Click(sender As Object, e As EventArgs) Handles pbRosaA.Click
        Try
            DefineImagemA(pbRosaA)
        Catch ex As Exception
            MessageBox.Show(CStr(TrataErro(New Exception(ex.Message & " - pb_Click" & " - linha: " & Erl))), "Escolha de Cor", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub pbRoxoA_Click(sender As Object, e As EventArgs) Handles pbRoxoA.Click
        Try
            DefineImagemA(pbRoxoA)
        Catch ex As Exception
            MessageBox.Show(CStr(TrataErro(New Exception(ex.Message & " - pb_Click" & " - linha: " & Erl))), "Escolha de Cor", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Same pattern as the other team A swatches; only the green box is passed in.
    ''' </summary>
    Private Sub pbVerdeA_Click(sender As Object, e As EventArgs) Handles pbVerdeA.Click
        Try
            DefineImagemA(pbVerdeA)
        Catch ex As Exception
            MessageBox.Show(CStr(TrataErro(New Exception(ex.Message & " - pb_Click" & " - linha: " & Erl))), "Escolha de Cor", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try
    End Sub

    Private Sub pbVerdeClaroA_Click(sender As Object, e As EventArgs) Handles pbVerdeClaroA.Click
        Try
            DefineImagemA(pbVerdeClaroA)
        Catch ex As Exception
            MessageBox.Show(CStr(TrataErro(New Exception(ex.Message & " - pb_Click" & " - linha: " & Erl))), "Escolha de Cor", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub pbPretoA_Click(sender As Object, e As EventArgs) Handles pbPretoA.Click
        Try
            DefineImagemA(pbPretoA)
        Catch ex As Exception
            MessageBox.Show(CStr(TrataErro(New Exception(ex.Message & " - pb_Click" & " - linha: " & Erl))), "Escolha de Cor", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub pbMarromA_Click(sender As Object, e As EventArgs) Handles pbMarromA.Click
        Try
            DefineImagemA(pbMarromA)
        Catch ex As Exception
            MessageBox.Show(CStr(TrataErro(New Exception(ex.Message & " - pb_Click" & " - linha: " & Erl))), "Escolha de Cor", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub pbLaranjaA_Click(sender As Object, e As EventArgs) Handles pbLaranjaA.Click
        Try
            DefineImagemA(pbLaranjaA)
        Catch ex As Exception
            MessageBox.Show(CStr(TrataErro(New Exception(ex.Message & " - pb_Click" & " - linha: " & Erl))), "Escolha de Cor", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub pbCinzaA_Click(sender As Object, e As EventArgs) Handles pbCinzaA.Click
        Try
            DefineImagemA(pbCinzaA)
        Catch ex As Exception
            MessageBox.Show(CStr(TrataErro(New Exception(ex.Message & " - pb_Click" & " - linha: " & Erl))), "Escolha de Cor", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' The yellow swatch follows the same route: DefineImagemA decides whether it becomes the
    ''' uniform or the libero colour.
    ''' </summary>
    Private Sub pbAmareloA_Click(sender As Object, e As EventArgs) Handles pbAmareloA.Click
        Try
            DefineImagemA(pbAmareloA)
        Catch ex As Exception
            MessageBox.Show(CStr(TrataErro(New Exception(ex.Message & " - pb_Click" & " - linha: " & Erl))), "Escolha de Cor", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub pbAzulA_Click(sender As Object, e As EventArgs) Handles pbAzulA.Click
        Try
            DefineImagemA(pbAzulA)
        Catch ex As Exception
            MessageBox.Show(CStr(TrataErro(New Exception(ex.Message & " - pb_Click" & " - linha: " & Erl))), "Escolha de Cor", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub pbAzulClaroA_Click(sender As Object, e As EventArgs) Handles pbAzulClaroA.Click
        Try
            DefineImagemA(pbAzulClaroA)
        Catch ex As Exception
            MessageBox.Show(CStr(TrataErro(New Exception(ex.Message & " - pb_Click" & " - linha: " & Erl))), "Escolha de Cor", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub pbBrancoA_Click(sender As Object, e As EventArgs) Handles pbBrancoA.Click
        Try
            DefineImagemA(pbBrancoA)
        Catch ex As Exception
            MessageBox.Show(CStr(TrataErro(New Exception(ex.Message & " - pb_Click" & " - linha: " & Erl))), "Escolha de Cor", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Clicking the uniform slot only empties its image. sTimeA keeps the old colour until the next
    ''' team A pick refills this slot, and that pick goes here because DefineImagemA checks this
    ''' slot first.
    ''' </summary>
    Private Sub pbTimeA_Click(sender As Object, e As EventArgs) Handles pbTimeA.Click
        Try
            pbTimeA.BackgroundImage = Nothing
        Catch ex As Exception
            MessageBox.Show(CStr(TrataErro(New Exception(ex.Message & " - pb_Click" & " - linha: " & Erl))), "Escolha de Cor", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Empties team A's libero slot. The next team A pick lands here only if the uniform slot is
    ''' still filled; otherwise it goes to the uniform slot.
    ''' </summary>
    Private Sub pbLiberoA_Click(sender As Object, e As EventArgs) Handles pbLiberoA.Click
        Try
            pbLiberoA.BackgroundImage = Nothing
        Catch ex As Exception
            MessageBox.Show(CStr(TrataErro(New Exception(ex.Message & " - pb_Click" & " - linha: " & Erl))), "Escolha de Cor", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Each team B swatch handler passes its own PictureBox to DefineImagemB and reports any error
    ''' the same way as the team A handlers.
    ''' </summary>
    Private Sub pbVermelhoB_Click(sender As Object, e As EventArgs) Handles pbVermelhoB.Click
        Try
            DefineImagemB(pbVermelhoB)
        Catch ex As Exception
            MessageBox.Show(CStr(TrataErro(New Exception(ex.Message & " - pb_Click" & " - linha: " & Erl))), "Escolha de Cor", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub pbVerdeClaroB_Click(sender As Object, e As EventArgs) Handles pbVerdeClaroB.Click
        Try
            DefineImagemB(pbVerdeClaroB)
        Catch ex As Exception
            MessageBox.Show(CStr(TrataErro(New Exception(ex.Message & " - pb_Click" & " - linha: " & Erl))), "Escolha de Cor", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub pbVerdeB_Click(sender As Object, e As EventArgs) Handles pbVerdeB.Click
        Try
            DefineImagemB(pbVerdeB)
        Catch ex As Exception
            MessageBox.Show(CStr(TrataErro(New Exception(ex.Message & " - pb_Click" & " - linha: " & Erl))), "Escolha de Cor", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub pbRoxoB_Click(sender As Object, e As EventArgs) Handles pbRoxoB.Click
        Try
            DefineImagemB(pbRoxoB)
        Catch ex As Exception
            MessageBox.Show(CStr(TrataErro(New Exception(ex.Message & " - pb_Click" & " - linha: " & Erl))), "Escolha de Cor", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Pink for team B. A pick is refused with a message when both B slots are already filled.
    ''' </summary>
    Private Sub pbRosaB_Click(sender As Object, e As EventArgs) Handles pbRosaB.Click
        Try
            DefineImagemB(pbRosaB)
        Catch ex As Exception
            MessageBox.Show(CStr(TrataErro(New Exception(ex.Message & " - pb_Click" & " - linha: " & Erl))), "Escolha de Cor", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub pbPretoB_Click(sender As Object, e As EventArgs) Handles pbPretoB.Click
        Try
            DefineImagemB(pbPretoB)
        Catch ex As Exception
            MessageBox.Show(CStr(TrataErro(New Exception(ex.Message & " - pb_Click" & " - linha: " & Erl))), "Escolha de Cor", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub pbMarromB_Click(sender As Object, e As EventArgs) Handles pbMarromB.Click
        Try
            DefineImagemB(pbMarromB)
        Catch ex As Exception
            MessageBox.Show(CStr(TrataErro(New Exception(ex.Message & " - pb_Click" & " - linha: " & Erl))), "Escolha de Cor", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub pbLaranjaB_Click(sender As Object, e As EventArgs) Handles pbLaranjaB.Click
        Try
            DefineImagemB(pbLaranjaB)
        Catch ex As Exception
            MessageBox.Show(CStr(TrataErro(New Exception(ex.Message & " - pb_Click" & " - linha: " & Erl))), "Escolha de Cor", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub pbCinzaB_Click(sender As Object, e As EventArgs) Handles pbCinzaB.Click
        Try
            DefineImagemB(pbCinzaB)
        Catch ex As Exception
            MessageBox.Show(CStr(TrataErro(New Exception(ex.Message & " - pb_Click" & " - linha: " & Erl))), "Escolha de Cor", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Yellow for team B. The result lands in pbTimeB or pbLiberoB depending on which is empty.
    ''' </summary>
    Private Sub pbAmareloB_Click(sender As Object, e As EventArgs) Handles pbAmareloB.Click
        Try
            DefineImagemB(pbAmareloB)
        Catch ex As Exception
            MessageBox.Show(CStr(TrataErro(New Exception(ex.Message & " - pb_Click" & " - linha: " & Erl))), "Escolha de Cor", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub pbAzulB_Click(sender As Object, e As EventArgs) Handles pbAzulB.Click
        Try
            DefineImagemB(pbAzulB)
        Catch ex As Exception
            MessageBox.Show(CStr(TrataErro(New Exception(ex.Message & " - pb_Click" & " - linha: " & Erl))), "Escolha de Cor", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub pbAzulClaroB_Click(sender As Object, e As EventArgs) Handles pbAzulClaroB.Click
        Try
            DefineImagemB(pbAzulClaroB)
        Catch ex As Exception
            MessageBox.Show(CStr(TrataErro(New Exception(ex.Message & " - pb_Click" & " - linha: " & Erl))), "Escolha de Cor", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' White for team B, handled like every other B swatch through DefineImagemB.
    ''' </summary>
    Private Sub pbBrancoB_Click(sender As Object, e As EventArgs) Handles pbBrancoB.Click
        Try
            DefineImagemB(pbBrancoB)
        Catch ex As Exception
            MessageBox.Show(CStr(TrataErro(New Exception(ex.Message & " - pb_Click" & " - linha: " & Erl))), "Escolha de Cor", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Empties team B's uniform slot so the next B pick refills it. sTimeB keeps its value until
    ''' then.
    ''' </summary>
    Private Sub pbTimeB_Click(sender As Object, e As EventArgs) Handles pbTimeB.Click
        Try
            pbTimeB.BackgroundImage = Nothing
        Catch ex As Exception
            MessageBox.Show(CStr(TrataErro(New Exception(ex.Message & " - pb_Click" & " - linha: " & Erl))), "Escolha de Cor", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Empties team B's libero slot. Save is then refused until a colour is chosen for it again.
    ''' </summary>
    Private Sub pbLiberoB_Click(sender As Object, e As EventArgs) Handles pbLiberoB.Click
        Try
            pbLiberoB.BackgroundImage = Nothing
        Catch ex As Exception
            MessageBox.Show(CStr(TrataErro(New Exception(ex.Message & " - pb_Click" & " - linha: " & Erl))), "Escolha de Cor", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

End Class
