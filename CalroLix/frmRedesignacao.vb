' Lets the user pick a player from the current game's lineup for the given athlete's team, then
' passes that choice and the athlete back to the calling input form. The constructor stores the
' athlete code and the caller. The Load handler builds and binds the candidate list, and the
' owner-drawn list colours each entry by its lineup libero flag. The save button runs Redesigna,
' which calls the caller's RedesignaLibero and closes this form.
Imports System.ComponentModel

Public Class frmRedesignacao
    ''' <summary>
    ''' Athlete code from the constructor; it is left out of the candidate list and passed first to
    ''' RedesignaLibero on save.
    ''' </summary>
    Private iCodAtleta As Integer
    Private iCodAtletaNovo As Integer
    ''' <summary>
    ''' Calling form that receives the chosen pair through RedesignaLibero.
    ''' </summary>
    Private frmIn As frmInputVlb


    Private Sub Redesigna()
        Try
            Dim codOrig As Integer = 0
            Dim codDest As Integer = 0


            If clReservas.SelectedItems.Count > 0 Then
                ' Item(0) is the bound DataRowView and Item(1) is its Cod_Atleta column; the
                ' string is converted implicitly to Integer.
                codOrig = (clReservas.SelectedItems.Item(0).Item(1).ToString)
            Else
                MessageBox.Show("Troca inválida.", "Erro", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            codDest = iCodAtleta


            ' Argument order matters: the constructor's athlete goes first and the chosen
            ' candidate second.
            frmIn.RedesignaLibero(codDest, codOrig)
            Close()
        Catch ex As Exception
            ' Only the message survives the rethrow; btnSalvar_Click catches it and displays it
            ' through TrataErro.
            Throw New Exception(ex.Message.ToString)
        End Try
    End Sub


    ''' <summary>
    ''' Both fonts are 10 pixel regular; DrawItem uses fFOntLibero with red for entries flagged as
    ''' libero and fFOnt with black otherwise.
    ''' </summary>
    Private fFOnt As Font = New Font("Microsoft Sans Serif", 10, FontStyle.Regular, GraphicsUnit.Pixel)
    Private fFOntLibero As Font = New Font("Microsoft Sans Serif", 10, FontStyle.Regular, GraphicsUnit.Pixel)
    Sub New(ByVal codAtleta As Integer, ByVal frmInput As frmInputVlb)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        iCodAtleta = codAtleta
        frmIn = frmInput
    End Sub

    Private Sub frmSubstituicao_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load

        Try

            Dim dr As DataRow
            Dim TS As GALRANIA.Dados.csEscalacaojogo = New GALRANIA.Dados.csEscalacaojogo
            Dim clAtleta As GALRANIA.Dados.csAtleta = New GALRANIA.Dados.csAtleta
            Dim clTime As GALRANIA.Dados.csTime = New GALRANIA.Dados.csTime
            Dim clJOGO As GALRANIA.Dados.csJogo = New GALRANIA.Dados.csJogo

            clJOGO.GetDetail(__Parametros.CodJogo)
            clAtleta.GetDetail(iCodAtleta)
            ' The team is found by matching the athlete's CODFILIADO, and the first match is
            ' reloaded into clTime so PKCODTIME below refers to it; with no match, tTime(0) throws
            ' and the Catch reports it.
            Dim tTime = From TI In clTime.GetDetail(String.Empty) Where TI.CODFILIADO = clAtleta.CODFILIADO Select TI
            clTime.GetDetail(tTime(0).PKCODTIME)

            Dim dt = New DataTable
            dt.Columns.Add("Nom_Atleta", Type.GetType("System.String"))
            dt.Columns.Add("Cod_Atleta", Type.GetType("System.Int32"))


            ' Candidates are this game's lineup rows for that team, minus disqualified,
            ' set-disqualified and libero players and the athlete himself; shirt 7 is shown as "7
            ' - " followed by the name, sorted by shirt number.
            Dim joins = From EJ In TS.GetDetail(String.Empty)
                        Join A In clAtleta.GetDetail(String.Empty) On EJ.CODATLETA Equals A.PKCODATLETA
                        Where EJ.CODJOGO = __Parametros.CodJogo _
                        And EJ.CODTIME = clTime.PKCODTIME _
                        And Not EJ.INDDESQUALIFICADO _
                        And Not EJ.INDLIBERO _
                        And Not EJ.INDDESQUALIFICADOSET _
                        And Not EJ.CODATLETA = iCodAtleta _
                        Select nome = EJ.NUMCAMISA & " - " & A.NOMATLETA, EJ.CODATLETA, EJ.NUMCAMISA Order By NUMCAMISA


            For Each objrow In joins
                dr = dt.NewRow
                dr("Nom_Atleta") = objrow.nome
                dr("Cod_Atleta") = objrow.CODATLETA
                dt.Rows.Add(dr)
            Next


            clReservas.DataSource = dt

            ' Exit Sub skips setting the display members and any preselection once the form is
            ' closing.
            If dt.Rows.Count = 0 Then
                MessageBox.Show("Não há substitutos disponíveis.", "Sem Substitutos")
                Me.Close()
                Exit Sub
            End If


            clReservas.DisplayMember = "Nom_Atleta"
            clReservas.ValueMember = "Cod_Atleta"
            clReservas.ClearSelected()

            If clReservas.Items.Count = 0 Then
                MessageBox.Show("Não há substitutos disponíveis.", "Sem Substitutos")
                Me.Close()

            End If


            ' A single candidate is preselected so Salvar works without a click; otherwise
            ' ClearSelected leaves nothing chosen and Redesigna rejects the swap.
            If clReservas.Items.Count = 1 Then
                clReservas.SelectedIndex = 0
            End If

        Catch ex As Exception
            MessageBox.Show(GALRANIA.Tools.Properties.TrataErro(New Exception(ex.Message + " - frmRedesignacao_Load" & " - linha: " & Erl())), "Load", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub btnSalvar_Click(sender As System.Object, e As System.EventArgs) Handles btnSalvar.Click
        Try
            Call Redesigna()
        Catch ex As Exception
            MessageBox.Show(GALRANIA.Tools.Properties.TrataErro(New Exception(ex.Message + " - btnSalvar_Click" & " - linha: " & Erl())), "Salvar", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub


    Private Sub clReservasVisitante_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles clReservas.DrawItem

        Try

            ' The lookup scans lineup rows of every game for this athlete code and uses the first
            ' flag found; an athlete with no lineup row gets nothing drawn.
            Dim joins = From EJ In New GALRANIA.Dados.csEscalacaojogo().GetDetail(String.Empty) _
                       Where EJ.CODATLETA = CInt(clReservas.Items.Item(e.Index).Item(1).ToString) _
                       Select EJ.INDLIBERO

            If joins.Count > 0 Then

                If joins(0) = True Then
                    e.DrawBackground()
                    e.Graphics.DrawString(clReservas.Items.Item(e.Index).Item(0).ToString, fFOntLibero, Brushes.Red, e.Bounds)
                    e.DrawFocusRectangle()
                Else
                    e.DrawBackground()
                    e.Graphics.DrawString(clReservas.Items.Item(e.Index).Item(0).ToString, fFOnt, Brushes.Black, e.Bounds)
                    e.DrawFocusRectangle()
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(GALRANIA.Tools.Properties.TrataErro(New Exception(ex.Message + " - clReservasVisitante_DrawItem" & " - linha: " & Erl())), "Load", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub


End Class
