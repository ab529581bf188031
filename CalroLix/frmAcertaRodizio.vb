Imports System.Data
Public Class frmAcertaRodizio
    ''' <summary>
    ''' Code of the team being edited; MostraAtletaTela compares it with the stage's right-hand team
    ''' to choose which half of the court to draw.
    ''' </summary>
    Dim iCodTime As Integer = 0
    Dim frmInput As frmInputVlb
    ''' <summary>
    ''' The caller's own list. btnRedefinir_Click writes edited positions into its players, and
    ''' AtualizaRodizio hands the same list back to frmInput.
    ''' </summary>
    Dim lAtletas As List(Of clsAtletasVolei)
    ''' <summary>
    ''' Stage number that MostraAtletaTela uses, with the current game, to find the stage row.
    ''' </summary>
    Dim iNumEtapa As Integer
    ''' <summary>
    ''' Resource name of the team's shirt image, shown behind each occupied court slot.
    ''' </summary>
    Dim sCorTime As String
    ''' <summary>
    ''' Enlarges an image by 10% on each side, so 100x50 becomes 110x55. The Double products are
    ''' implicitly converted back to the Integer fields of Size.
    ''' </summary>
    Private Function ResizeImage(ByVal imgToResize As Image) As Image
        Try

            Dim sz As Size
            sz = New Size
            ' Aumenta a imagem em 10%
            Dim percentual As Double = 1.1
            sz.Height = imgToResize.Size.Height * percentual
            sz.Width = imgToResize.Size.Width * percentual
            Return (New Bitmap(imgToResize, sz))
        Catch ex As Exception
            ' Rethrows only the message, or the inner exception's message, so the original
            ' exception type and stack trace are lost.
            Throw (New Exception(If(ex.InnerException Is Nothing, ex.Message, ex.InnerException.Message)))
        End Try
    End Function

    Private Function RetornaImagemResource(ByVal sNome As String) As Image
        Try
            ' GetObject returns Object, and it is implicitly cast to Image. An unknown name gives
            ' Nothing, which fails on the Size access inside ResizeImage.
            Return ResizeImage(My.Resources.ResourceManager.GetObject(sNome, My.Resources.Culture))
        Catch ex As Exception
            Throw (New Exception(If(ex.InnerException Is Nothing, ex.Message, ex.InnerException.Message)))
        End Try
    End Function
    ''' <summary>
    ''' Disabled clears and disables the label and hides the picture. Enabled shows the shirt number
    ''' and loads a freshly resized team image on every call.
    ''' </summary>
    Private Sub DefineElementos(ByVal lbl As Label, ByVal pb As PictureBox, ByVal bEnabled As Boolean, Optional ByVal iNum As Integer = 0)
        Try
            If Not bEnabled Then
                lbl.Text = String.Empty
                lbl.Enabled = False
                pb.Visible = False
            Else
                lbl.Text = iNum
                lbl.Enabled = True
                pb.Visible = True
                pb.BackgroundImage = RetornaImagemResource(sCorTime)
            End If
        Catch ex As Exception
            Throw ex
        End Try

    End Sub
    ''' <summary>
    ''' Accepts the entered user only if the name and password match and the user is linked to an
    ''' official whose function has priority 1 for the current sport. Each failure shows a message
    ''' and returns False.
    ''' </summary>
    Private Function VerificaLogin() As Boolean
        Try
            Dim lUser As List(Of GALRANIA.Dados.csUsuarioFields)
            Dim sOficial As String
            Dim sa As New GALRANIA.Security
            Dim cUser As New GALRANIA.Dados.csUsuario
            Dim cFO As New GALRANIA.Dados.csFuncaooficial

            Dim cJogo As New GALRANIA.Dados.csJogo
            cJogo.GetDetail(__Parametros.CodJogo)
            Dim sFedCon As String = String.Empty

            ' Users are limited to the game's federation if it has one, else to its confederation,
            ' else not limited at all.
            If cJogo.CODFEDERACAO <> 0 Then
                sFedCon = " and cod_federacao = " & cJogo.CODFEDERACAO
            ElseIf cJogo.CODCONFEDERACAO <> 0 Then
                sFedCon = " and cod_confederacao = " & cJogo.CODCONFEDERACAO
            End If

            ' Title of the priority-1 official function for this sport, used in the error
            ' messages. Indexing with (0) throws if no such function exists.
            sOficial = MRelatoriosBasquete.RetornaStringPrimeiraUpper((From FO In cFO.GetDetail(String.Empty) Where FO.CODMODALIDADEESPORTIVA = __Parametros.CodModalidade And FO.NUMPRIORIDADEOFICIAL = 1 Select FO.NOMFUNCAOOFICIAL)(0))

            cUser.LimpaVar()
            ' Quotes in the typed name are doubled before being put into the filter text. Because
            ' the match uses like, wildcard characters in the name are honoured.
            lUser = cUser.GetDetail("Nom_Acesso like '" & Replace(txtUserArbitro.Text, "'", "''") & "'" & sFedCon)

30:         If lUser.Count = 0 Then
40:             MessageBox.Show(sOficial & " não encontrado/Senha Incorreta.", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            Else
                Dim sSenhaMestra As String = GetSenhaMestra()
                ' Only the first matching user is checked. The typed password passes if it equals
                ' either that user's decrypted stored password or the master password.
                If txtSenhaArbitro.Text <> sa.DecryptString(lUser(0).DSCSENHA) And txtSenhaArbitro.Text <> sSenhaMestra Then
                    MessageBox.Show(sOficial & " não encontrado/Senha Incorreta.", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Return False
                End If
            End If

290:        If lUser.Count = 0 Then
300:            MessageBox.Show("Senha incorreta para o Árbitro!", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            Else
                ' A user with no official code is refused outright.
                If Not IsDBNull(lUser(0).CODOFICIAL) Then
                    Dim cUsuarioFO As New GALRANIA.Dados.csEscalaoficial
                    Dim lFO As List(Of GALRANIA.Dados.csFuncaooficialFields) = cFO.GetDetail(String.Empty)
                    Dim lUsuarioFO = cUsuarioFO.GetDetail(String.Empty)

                    ' Joins every function with the official assignments, keeping those of this
                    ' user's official that have priority 1. Any match grants permission.
                    Dim lAllFO = (From FO In lFO _
                                        Join EO In lUsuarioFO On FO.PKCODFUNCAOOFICIAL Equals EO.CODFUNCAOOFICIAL _
                                        Where EO.CODOFICIAL = lUser(0).CODOFICIAL _
                                        And FO.NUMPRIORIDADEOFICIAL = 1 _
                                        Select FO.NUMPRIORIDADEOFICIAL, FO.PKCODFUNCAOOFICIAL)

                    If lAllFO.Count > 0 Then
                        Return True
                    Else
                        MessageBox.Show("O usuário informado como Árbitro não tem permissão para validar a substituição.", "Sem permissão", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Return False
                    End If
                Else
                    MessageBox.Show("O usuário informado como Árbitro não tem permissão para validar a substituição.", "Sem permissão", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Return False
                End If
            End If
        Catch ex As Exception
            ' Rethrows with the message only.
            Throw New Exception(ex.Message.ToString)
        End Try

    End Function

    ''' <summary>
    ''' Checks the grid before saving. Column 3 holds the position, and the libero flag is found by
    ''' matching column 1, the shirt number, against lAtletas.
    ''' </summary>
    Private Function VerificaRodizio() As Boolean
        Try
            ' Arrays hold six entries, indexes 0 to 5. A seventh row overflows, lands in the
            ' Catch, and the check returns False with no message.
            Dim iPos(5) As Integer
            Dim bLibero(5) As Boolean
            Dim iQtd As Integer = 0

            For Each dgvRow In dgvTitulares.Rows
                ' If fewer than six rows exist, the unused entries stay 0 and are rejected below.
                iPos(iQtd) = dgvRow.Cells(3).Value

                For Each atleta In lAtletas
                    If atleta.numAtleta = dgvRow.Cells(1).Value Then
                        bLibero(iQtd) = atleta.bLibero
                        Exit For
                    End If
                Next
                iQtd += 1
            Next

            iQtd = 0
            ' Each position must be 1 to 6. A libero may not stand at 2, 3 or 4, the front row, so
            ' a libero at 3 is refused.
            For Each pos In iPos
                If pos = 0 Or pos > 6 Then
                    MessageBox.Show("Todos os jogadores devem ter posição válida definida!")
                    Return False
                End If

                If (pos = 2 Or pos = 3 Or pos = 4) And bLibero(iQtd) Then
                    MessageBox.Show("Todos os jogadores devem ter posição válida definida!")
                    Return False
                End If

                iQtd += 1
            Next
            Return True

        Catch ex As Exception
            ' Any exception counts as a failed check, with no message shown.
            Return False
        End Try
    End Function

    ''' <summary>
    ''' The order is fixed: credentials, then grid validation, then copying grid positions into
    ''' lAtletas, and only then passing the list to frmInput. If the copy came later, the caller
    ''' would receive the old positions.
    ''' </summary>
    Private Function AtualizaRodizio() As Boolean
        Try

            If Not VerificaLogin() Then
                Return False
            Else
                If Not VerificaRodizio() Then
                    Return False
                End If
                ' Called directly with no sender. Its own Catch shows errors and swallows them, so
                ' this method still goes on to the call below.
                btnRedefinir_Click(Nothing, Nothing)
                frmInput.AtualizaRodizio(iCodTime, lAtletas)
                Return True
            End If
        Catch ex As Exception
            ' Exceptions, including those rethrown by VerificaLogin, return False, so the form
            ' stays open.
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Fills dgvTitulares with starters only. The column order Cod, Nome, num, posicao matters
    ''' because other methods read the cells by index 0, 1 and 3.
    ''' </summary>
    Private Sub MontaListas()
        Try
            Dim cEscalacao As New GALRANIA.Dados.csEscalacaojogo
            Dim cJogo As New GALRANIA.Dados.csJogo
            Dim dt As New DataTable
            cJogo.GetDetail(__Parametros.CodJogo)

            'Titulares
            dt.Columns.Add("Cod", Type.GetType("System.Int32"))
            dt.Columns.Add("Nome", Type.GetType("System.String"))
            dt.Columns.Add("num", Type.GetType("System.Int32"))
            dt.Columns.Add("posicao", Type.GetType("System.Int32"))

            For Each atleta In lAtletas
                If atleta.bTitular Then
                    Dim dr As DataRow = dt.NewRow
                    dr.Item("Cod") = atleta.codAtleta
                    dr.Item("Nome") = atleta.nomAtleta
                    dr.Item("num") = atleta.numAtleta
                    dr.Item("posicao") = atleta.numPosicao
                    dt.Rows.Add(dr)
                End If

            Next
            dgvTitulares.DataSource = dt

        Catch ex As Exception
            Throw New Exception(If(ex.InnerException Is Nothing, ex.Message, ex.InnerException.Message))
        End Try
    End Sub
    ''' <summary>
    ''' Lowercases the text and removes several SQL keywords and symbols one after another, then
    ''' doubles single quotes. Each step lowercases again, so the final text is always lowercase.
    ''' </summary>
    Private Sub ValidateInput(ByVal txt As TextBox)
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
            Throw New Exception(GALRANIA.Tools.Properties.TrataErro(New Exception(ex.Message & " - ValidateInput - linha: " & Erl())))
        End Try
    End Sub
    ''' <summary>
    ''' Finds the stage of the current game with number iNumEtapa. If the team plays on the right,
    ''' it clears the C slots and fills the V slots from starters' positions; otherwise it does the
    ''' reverse.
    ''' </summary>
    Private Sub MostraAtletaTela()
        'Define as Quadras/Posições
        Try
            Dim cEtapa As New GALRANIA.Dados.csEtapa
            Dim cJogo As New GALRANIA.Dados.csJogo
            cJogo.GetDetail(__Parametros.CodJogo)
            Dim fd = cEtapa.GetDetail(String.Empty).Where(Function(ET) ET.CODJOGO = cJogo.PKCODJOGO And ET.NUMETAPA = iNumEtapa)
            Dim cET = (From ET In fd Select ET.CODTIMEESQUERDA, ET.CODTIMEDIREITA)

            ' cET(0) throws when no matching stage exists, and that exception reaches the caller's
            ' handler.
            If cET(0).CODTIMEDIREITA = iCodTime Then
                DefineElementos(LblC1, pb1C, False, 0)
                DefineElementos(LblC2, pb2C, False, 0)
                DefineElementos(LblC3, pb3C, False, 0)
                DefineElementos(LblC4, pb4C, False, 0)
                DefineElementos(LblC5, pb5C, False, 0)
                DefineElementos(LblC6, pb6C, False, 0)
                ' Starters whose position is outside 1 to 6 are not drawn. If two starters share a
                ' position, the later one in the list overwrites the slot.
                For Each atleta In lAtletas
                    If atleta.bTitular Then
                        Select Case atleta.numPosicao
                            Case 1
                                DefineElementos(LblV1, pb1V, True, atleta.numAtleta)
                            Case 2
                                DefineElementos(LblV2, pb2V, True, atleta.numAtleta)
                            Case 3
                                DefineElementos(LblV3, pb3V, True, atleta.numAtleta)
                            Case 4
                                DefineElementos(LblV4, pb4V, True, atleta.numAtleta)
                            Case 5
                                DefineElementos(LblV5, pb5V, True, atleta.numAtleta)
                            Case 6
                                DefineElementos(LblV6, pb6V, True, atleta.numAtleta)
                        End Select
                    End If
                Next
            Else
                DefineElementos(LblV1, pb1V, False, 0)
                DefineElementos(LblV2, pb2V, False, 0)
                DefineElementos(LblV3, pb3V, False, 0)
                DefineElementos(LblV4, pb4V, False, 0)
                DefineElementos(LblV5, pb5V, False, 0)
                DefineElementos(LblV6, pb6V, False, 0)
                For Each atleta In lAtletas
                    If atleta.bTitular Then
                        Select Case atleta.numPosicao
                            Case 1
                                DefineElementos(LblC1, pb1C, True, atleta.numAtleta)
                            Case 2
                                DefineElementos(LblC2, pb2C, True, atleta.numAtleta)
                            Case 3
                                DefineElementos(LblC3, pb3C, True, atleta.numAtleta)
                            Case 4
                                DefineElementos(LblC4, pb4C, True, atleta.numAtleta)
                            Case 5
                                DefineElementos(LblC5, pb5C, True, atleta.numAtleta)
                            Case 6
                                DefineElementos(LblC6, pb6C, True, atleta.numAtleta)
                        End Select
                    End If
                Next
            End If


        Catch ex As Exception
            Throw (ex)
        End Try
    End Sub

    ''' <summary>
    ''' Stores the caller's form, team, list, stage and colour before Load runs, since every other
    ''' method reads these fields.
    ''' </summary>
    Public Sub New(ByVal frm As frmInputVlb, ByVal CodTime As Integer, ByVal Atletas As List(Of clsAtletasVolei), ByVal numEtapa As Integer, ByVal sCor As String)
        ' This call is required by the designer.
        InitializeComponent()
        iCodTime = CodTime
        lAtletas = Atletas
        frmInput = frm
        iNumEtapa = numEtapa
        sCorTime = sCor
    End Sub

    ''' <summary>
    ''' Shows the team name, builds the starters grid and then draws the court. Any failure is
    ''' reported in one message box instead of stopping the form.
    ''' </summary>
    Private Sub frmAcertoRodizio_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Dim cTime As New GALRANIA.Dados.csTime
            cTime.GetDetail(iCodTime)
            lblTime.Text = cTime.NOMTIME.Trim
            MontaListas()
            MostraAtletaTela()
        Catch ex As Exception
            MessageBox.Show(GALRANIA.Tools.Properties.TrataErro(New Exception(ex.Message & " - frmAcertoRodizio_Load - linha: " & Erl())), "Load", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Closes only when AtualizaRodizio succeeds. On a failed login or validation the form stays
    ''' open for correction.
    ''' </summary>
    Private Sub btnSalvar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSalvar.Click
        Try
            Dim bLiberado As Boolean = False

            bLiberado = AtualizaRodizio()
            If bLiberado Then
                Me.Close()
            End If

        Catch ex As Exception
            MessageBox.Show(GALRANIA.Tools.Properties.TrataErro(New Exception(ex.Message & " - btnSalvar_Click - linha: " & Erl())), "Salvar", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Copies each grid row's position, column 3, into the player whose code matches column 0, then
    ''' redraws the court. The list is changed even if the edit is never saved.
    ''' </summary>
    Private Sub btnRedefinir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRedefinir.Click
        Try
            For Each row In dgvTitulares.Rows
                For Each atleta In lAtletas
                    If atleta.codAtleta = row.Cells(0).Value Then
                        ' The cell value is implicitly converted to Integer. A non-numeric or
                        ' empty cell throws and is reported by the Catch below.
                        atleta.numPosicao = row.Cells(3).Value
                        Exit For
                    End If
                Next
            Next
            MostraAtletaTela()
        Catch ex As Exception
            MessageBox.Show(GALRANIA.Tools.Properties.TrataErro(New Exception(ex.Message & " - btnRedefinir_Click - linha: " & Erl())), "Click", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
End Class
