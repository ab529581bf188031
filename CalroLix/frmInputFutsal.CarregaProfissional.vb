' Builds a table of the staff assigned to one team, with a disqualification marker per person, and
' binds it to the home or visiting staff grid. Staff rows come from joining escalations,
' professionals and technical functions, filtered by the team code and sorted by name. A second
' query joins game actions with disqualified escalations, and each staff row looks up its matches
' there.
Option Explicit On

Imports GALRANIA

Partial Public Class frmInputFutsal
    Inherits System.Windows.Forms.Form

#Region " Rotinas "

    Private Sub carregaProfissional(iCodTime As Integer)
        ''FORCA O INDDESQUALIFICADO COMO TRUE E CONTA AS DESQUALIFICACOES NO PARTIDO

        Try
            Dim oTable As DataTable
            Dim orows As DataRow

            Dim cAcao As New GALRANIA.Dados.csAcaojogo
            Dim cEsc As New GALRANIA.Dados.csEscalacaoprofissional
            Dim cProfissional As New GALRANIA.Dados.csProfissionalfiliado
            Dim cFuncao As New GALRANIA.Dados.csFuncaotecnica

            Dim qProfissional = From EP In cEsc.GetDetail(String.Empty)
                     Join PF In cProfissional.GetDetail(String.Empty) On EP.CODPROFISSIONALFILIADO Equals PF.PKCODPROFISSIONALFILIADO
                     Join FT In cFuncao.GetDetail(String.Empty) On EP.CODFUNCAOTECNICA Equals FT.PKCODFUNCAOTECNICA
                     Where EP.CODTIME = iCodTime
                     Select PF.PKCODPROFISSIONALFILIADO, FT.NOMFUNCAOTECNICA, PF.NOMPROFISSIONALFILIADO
                     Order By NOMPROFISSIONALFILIADO

            Dim qAcao = From AJ In cAcao.GetDetail(String.Empty)
                        Join EP In cEsc.GetDetail(String.Empty) On AJ.CODPROFISSIONALFILIADO Equals EP.CODPROFISSIONALFILIADO
                        Where EP.INDDESQUALIFICADO = True
                        Select EP.INDDESQUALIFICADO, EP.CODPROFISSIONALFILIADO, AJ.PKCODACAOJOGO

            ' The three columns are built by hand, so either grid gets the same layout whichever
            ' team is loaded.
            oTable = New DataTable
            oTable.Columns.Add("codProfissional", Type.GetType("System.Int32"))
            oTable.Columns.Add("nomProfissional", Type.GetType("System.String"))
            oTable.Columns.Add("QTdAmarelo", Type.GetType("System.String"))

            For Each item In qProfissional


                orows = oTable.NewRow
                orows.Item("codProfissional") = item.PKCODPROFISSIONALFILIADO
                orows.Item("nomProfissional") = item.NOMPROFISSIONALFILIADO
                ' Starts at 0 and stays 0 when the professional has no matching disqualified
                ' action.
                orows.Item("QTdAmarelo") = 0

                ' The whole action query is scanned again for every professional.
                For Each itens In qAcao

                    If itens.CODPROFISSIONALFILIADO = item.PKCODPROFISSIONALFILIADO Then
                        ' qAcao only yields rows where INDDESQUALIFICADO is True, so any match
                        ' gives 2; one or five matching actions both give 2. "QtdAmarelo" still
                        ' reaches the "QTdAmarelo" column because DataTable column lookup ignores
                        ' case when the name is unambiguous.
                        orows.Item("QtdAmarelo") = IIf(itens.INDDESQUALIFICADO = True, 2, 1)
                    End If

                Next

                oTable.Rows.Add(orows)
            Next


            ' Any team code other than CodEquipeA goes to the visitor grid.
            If iCodTime = MGlobal.__Parametros.CodEquipeA Then
                Me.dgvComissaoCasa.DataSource = oTable
            Else
                Me.dgvComissaoVisitante.DataSource = oTable
            End If


        Catch ex As Exception
            ' Only the message and the method name are passed on, so the original stack trace is
            ' not kept.
            Throw New Exception(GALRANIA.Tools.Properties.TrataErro(New Exception(ex.Message & " - carregaProfissional - linha: " & Erl())))
        End Try
    End Sub

#End Region

End Class
