' Loads one team's coaching staff into the home or visitor grid, with a penalty score for each
' person. carregaProfissional rebuilds lProfissionaisA or lProfissionaisB, depending on whether
' the team code equals __Parametros.CodEquipeA. It fills that list from lineup,
' affiliated-professional and technical-function records, then binds it to the matching grid. Each
' score comes from the actions recorded for that person in game __Parametros.CodJogo.
Imports GALRANIA.Dados
Imports GALRANIA.Tools

Partial Public Class frmInputFutebol7
    Inherits System.Windows.Forms.Form

    Private Sub carregaProfissional(ByVal iCodTime As Integer)
        Try

            Dim oEP As New csEscalacaoprofissional
            Dim oPF As New csProfissionalfiliado
            Dim oFT As New csFuncaotecnica
            Dim oAJ As New csAcaojogo
            Dim oJogo As New csJogo

            Dim dtgEscalacao As List(Of csEscalacaoprofissionalFields)
            Dim dtgPF As List(Of csProfissionalfiliadoFields)
            Dim dtgFT As List(Of csFuncaotecnicaFields)

            Dim iPenalidade As Integer = Nothing


            oJogo.GetDetail(__Parametros.CodJogo)

            ' The chosen side's list is replaced, so calling this again for the same team discards
            ' earlier entries instead of appending to them.
            If iCodTime = __Parametros.CodEquipeA Then
                lProfissionaisA = New List(Of clsProfissionaisFutebol)
            Else
                lProfissionaisB = New List(Of clsProfissionaisFutebol)
            End If

            dtgEscalacao = oEP.GetDetail(String.Empty)
            dtgPF = oPF.GetDetail(String.Empty)
            dtgFT = oFT.GetDetail(String.Empty)

            ' Inner joins keep only lineup rows whose professional and function both exist; rows
            ' are limited to this team and ordered by professional name.
            Dim Results = From EP In dtgEscalacao Join _
                           PF In dtgPF On EP.CODPROFISSIONALFILIADO Equals PF.PKCODPROFISSIONALFILIADO Join _
                           FT In dtgFT On EP.CODFUNCAOTECNICA Equals FT.PKCODFUNCAOTECNICA Where EP.CODTIME = iCodTime _
                           Select PF.PKCODPROFISSIONALFILIADO, FT.NOMFUNCAOTECNICA, PF.NOMPROFISSIONALFILIADO _
                           Order By NOMPROFISSIONALFILIADO

            For Each r In Results

                Dim oP As New clsProfissionaisFutebol
                Dim dtgAJ As List(Of csAcaojogoFields)

                ' Reset to zero so one person's count does not carry into the next.
                iPenalidade = Nothing

                oP.codProfissional = r.PKCODPROFISSIONALFILIADO
                oP.nomProfissional = r.NOMPROFISSIONALFILIADO
                oP.nomFuncao = r.NOMFUNCAOTECNICA

                ' All action records are read, then filtered in memory to this game and this
                ' professional.
                dtgAJ = oAJ.GetDetail(String.Empty)
                Dim VarQueryAJ = From AJ In dtgAJ Where _
                               AJ.CODJOGO = __Parametros.CodJogo And _
                               AJ.CODPROFISSIONALFILIADO = r.PKCODPROFISSIONALFILIADO
                Dim ResultAJ = From AJ In VarQueryAJ Select AJ.CODFUNDAMENTO

                For Each rAJ In ResultAJ
                    ' Codes 66 and 78 weigh 2 and any other code weighs 1, so actions 66, 12 and
                    ' 78 give 2 + 1 + 2 = 5.
                    Select Case rAJ
                        Case 66, 78
                            iPenalidade += 2
                        Case Else
                            iPenalidade += 1
                    End Select
                Next

                oP.iPenalidade = iPenalidade

                If iCodTime = __Parametros.CodEquipeA Then
                    lProfissionaisA.Add(oP)
                Else
                    lProfissionaisB.Add(oP)
                End If

            Next

            If iCodTime = __Parametros.CodEquipeA Then
                ' The list is re-sorted by function name; OrderBy is stable, so the name order
                ' from the query only settles ties.
                Me.dgvComissaoCasa.DataSource = IIf(CBool(__Parametros.CodEquipeA = iCodTime), lProfissionaisA.OrderBy(Function(x) x.nomFuncao).ToList, lProfissionaisB.OrderBy(Function(x) x.nomFuncao).ToList)
            Else
                Me.dgvComissaoVisitante.DataSource = IIf(CBool(__Parametros.CodEquipeA = iCodTime), lProfissionaisA.OrderBy(Function(x) x.nomFuncao).ToList, lProfissionaisB.OrderBy(Function(x) x.nomFuncao).ToList)
            End If


        Catch ex As Exception
            ' The message gets the method name and Erl() appended and goes through TrataErro
            ' before being rethrown, so the focus call below runs only on success.
            Throw New Exception(TrataErro(New Exception(ex.Message & " - carregaProfissional - linha: " & Erl())))
        End Try

        Me.txtClick.Focus()
    End Sub

End Class
