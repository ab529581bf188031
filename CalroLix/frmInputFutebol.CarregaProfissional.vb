' Builds the technical staff list for one team and binds it to the home or visiting staff grid.
' Lineup records are joined to affiliated professionals and technical functions, filtered by team
' code, and each professional gets a penalty score summed from their action records. Results go
' into lProfissionaisA or lProfissionaisB depending on whether the team is
' __Parametros.CodEquipeA.
Option Explicit On
Imports GALRANIA
Imports GALRANIA.Dados
Imports GALRANIA.Tools

Partial Public Class frmInputFutebol
    Inherits System.Windows.Forms.Form

#Region "Profissional"
    Private Sub carregaProfissional(ByVal iCodTime As Integer)
        Try

            Dim objEP As New csEscalacaoprofissional
            Dim objPF As New csProfissionalfiliado
            Dim objFT As New csFuncaotecnica
            Dim objAJ As New csAcaojogo
            Dim objJogo As New csJogo
            Dim Penal As Integer = 0
            objJogo.GetDetail(__Parametros.CodJogo)
            'carregar todos os campos necessários que fará pesquisa
            If iCodTime = __Parametros.CodEquipeA Then
                ' The team's list is recreated on each call, so reloading replaces rather than
                ' appends.
                lProfissionaisA = New List(Of clsProfissionaisFutebol)
            Else
                lProfissionaisB = New List(Of clsProfissionaisFutebol)
            End If

            ' Rows are ordered by professional name here and then re-sorted by function name
            ' before binding.
            For Each oProf In (From EP In objEP.GetDetail(String.Empty) _
             Join PF In objPF.GetDetail(String.Empty) On EP.CODPROFISSIONALFILIADO Equals PF.PKCODPROFISSIONALFILIADO _
             Join FT In objFT.GetDetail(String.Empty) On EP.CODFUNCAOTECNICA Equals FT.PKCODFUNCAOTECNICA _
             Where EP.CODTIME = iCodTime _
             Select PF.PKCODPROFISSIONALFILIADO, FT.NOMFUNCAOTECNICA, PF.NOMPROFISSIONALFILIADO _
             Order By NOMPROFISSIONALFILIADO)

                Dim oProfissional As New clsProfissionaisFutebol
                ' Reset per professional so scores do not carry over between rows.
                Penal = 0
                oProfissional.codProfissional = oProf.PKCODPROFISSIONALFILIADO
                oProfissional.nomProfissional = oProf.NOMPROFISSIONALFILIADO
                oProfissional.nomFuncao = oProf.NOMFUNCAOTECNICA
                ' Action records are matched only by professional code, not by match.
                Dim SAJ = (From AJ In objAJ.GetDetail(String.Empty) Where AJ.CODPROFISSIONALFILIADO = oProf.PKCODPROFISSIONALFILIADO Select AJ.CODFUNDAMENTO)

                For Each item In SAJ
                    ' Fundamento 66 counts double. For example, actions 66 and 12 give 2 + 1 = 3.
                    If item = 66 Then
                        Penal += 2
                    Else
                        Penal += 1
                    End If
                Next
                oProfissional.iPenalidade = Penal

                If iCodTime = __Parametros.CodEquipeA Then
                    lProfissionaisA.Add(oProfissional)
                Else
                    lProfissionaisB.Add(oProfissional)

                End If

            Next

            If iCodTime = __Parametros.CodEquipeA Then
                'A
                Me.dgvComissaoCasa.DataSource = IIf(__Parametros.CodEquipeA = iCodTime, (From x In lProfissionaisA.ToList Order By x.nomFuncao).ToList, (From x In lProfissionaisB.ToList Order By x.nomFuncao).ToList)
            Else
                Me.dgvComissaoVisitante.DataSource = IIf(__Parametros.CodEquipeA = iCodTime, (From x In lProfissionaisA.ToList Order By x.nomFuncao).ToList, (From x In lProfissionaisB.ToList Order By x.nomFuncao).ToList)
            End If

        Catch ex As Exception
            ' The method name and Erl() are added to the message before handing off to TrataErro.
            Throw New Exception(Tools.Properties.TrataErro(New Exception(ex.Message & " - carregaProfissional - linha: " & Erl())))
        End Try
        ' Runs only when no exception was rethrown.
        txtClick.Focus()
    End Sub

#End Region

End Class
