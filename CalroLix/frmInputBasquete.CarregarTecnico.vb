' Fills the home and visitor coach labels for the game in MGlobal.__Parametros.CodJogo. For each
' team it tries head coach or trainer, then first assistant, then second assistant, and finally
' the captain from the game lineup, stopping at the first source that returns a row. The chosen
' code goes into CodTecnicoA or CodTecnicoB. The flags bCapitaoTecnicoA and bCapitaoTecnicoB
' record when that code came from the athlete table. Any error is wrapped and rethrown to the
' caller.
Option Strict Off

Imports System.Runtime.InteropServices
Imports System.Windows.Forms
Imports DPUruNet
Imports CalroLix.frmEditarAtletaBasquete
Imports System.Drawing.Printing
Imports Microsoft.Reporting.WinForms

Imports DBEsumula.csConexaoCRUD.RetornoEventos
Imports DBEsumula
Imports GALRANIA


Partial Public Class frmInputBasquete
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Both teams go through the same four-step search. The game record must be loaded first,
    ''' because every step filters on its team codes.
    ''' </summary>
    Private Sub CarregarTecnico()

        Try
            Dim CsProfe As New GALRANIA.Dados.csEscalacaoprofissional
            Dim CsProfi As New GALRANIA.Dados.csProfissionalfiliado
            Dim CsFunc As New GALRANIA.Dados.csFuncaotecnica
            Dim CsEscala As New GALRANIA.Dados.csEscalacaojogo
            Dim CsAt As New GALRANIA.Dados.csAtleta

            Dim CsJo As New GALRANIA.Dados.csJogo
            ' These strings collect comma-separated role codes: codfun for head coach or trainer,
            ' codassist for the first assistant, and at for the second assistant.
            Dim codassist As String = String.Empty
            Dim at As String = String.Empty
            Dim codfun As String = String.Empty

            ' This must run before the searches, because they filter on CODEQUIPEA and
            ' CODEQUIPEB loaded here.
            CsJo.GetDetail(MGlobal.__Parametros.CodJogo)

            'pegando o cod das funcoes tecnicas que irao sempre aparecer nos relatorios 
            Dim funtec = (From FT In CsFunc.GetDetail(String.Empty) Where FT.NOMFUNCAOTECNICA = "TÉCNICO" Or FT.NOMFUNCAOTECNICA = "TREINADOR" Select FT.PKCODFUNCAOTECNICA)
            ' Names are compared exactly, so "ASSISTENTE TÉCNICO 2" never lands in funtec2. A role
            ' spelled any other way in the table is not picked up by any of the three queries.
            Dim funtec2 = (From FT In CsFunc.GetDetail(String.Empty) Where FT.NOMFUNCAOTECNICA = "ASSISTENTE TÉCNICO" Select FT.PKCODFUNCAOTECNICA)
            Dim funtec3 = (From FT In CsFunc.GetDetail(String.Empty) Where FT.NOMFUNCAOTECNICA = "ASSISTENTE TÉCNICO 2" Select FT.PKCODFUNCAOTECNICA)

            ' Builds the list without a leading comma. For example, codes 3 and 7 give "3" and
            ' then "3,7", which becomes the filter "cod_funcao_tecnica in(3,7)".
            For Each c In funtec
                codfun = codfun & IIf(codfun = String.Empty, String.Empty, ",") & c
            Next
            For Each c In funtec2
                codassist = codassist & IIf(codassist = String.Empty, String.Empty, ",") & c
            Next
            For Each c In funtec3
                at = at & IIf(at = String.Empty, String.Empty, ",") & c
            Next

            ' Resetting first means a team with no coach, assistant or captain ends with code 0
            ' and the flag False, not values from an earlier call. The label text, however, is not
            ' cleared.
            CodTecnicoA = 0
            bCapitaoTecnicoA = False
            ' The join with the role list filtered by codfun keeps only home-team staff in those
            ' roles. The join with affiliated professionals supplies the name. When several rows
            ' match, the first in query order wins.
            Dim ft1 = (From EP In CsProfe.GetDetail(String.Empty) Join FT In CsFunc.GetDetail("cod_funcao_tecnica in(" & codfun & ")") On EP.CODFUNCAOTECNICA Equals FT.PKCODFUNCAOTECNICA Join PF In CsProfi.GetDetail(String.Empty) On EP.CODPROFISSIONALFILIADO Equals PF.PKCODPROFISSIONALFILIADO Where EP.CODTIME = CsJo.CODEQUIPEA Select EP.CODPROFISSIONALFILIADO, PF.NOMPROFISSIONALFILIADO)
            If ft1.Count > 0 Then
                lblNomTecnicoCasa.Text = ft1(0).NOMPROFISSIONALFILIADO
                CodTecnicoA = ft1(0).CODPROFISSIONALFILIADO
            Else
                'como nao achamos o tecnico, procuramos primeiro o assistente tecnico
                ft1 = (From EP In CsProfe.GetDetail(String.Empty) Join FT In CsFunc.GetDetail("cod_funcao_tecnica in(" & codassist & ")") On EP.CODFUNCAOTECNICA Equals FT.PKCODFUNCAOTECNICA Join PF In CsProfi.GetDetail(String.Empty) On EP.CODPROFISSIONALFILIADO Equals PF.PKCODPROFISSIONALFILIADO Where EP.CODTIME = CsJo.CODEQUIPEA Select EP.CODPROFISSIONALFILIADO, PF.NOMPROFISSIONALFILIADO)
                ' Only reached when no head coach or trainer was found for the home team; the
                ' query now uses the first-assistant codes.
                If ft1.Count > 0 Then
                    lblNomTecnicoCasa.Text = ft1(0).NOMPROFISSIONALFILIADO
                    CodTecnicoA = ft1(0).CODPROFISSIONALFILIADO
                Else
                    'se nao tem assistente tecnico, procuramos o cod do assistente tecnico 2
                    ft1 = (From EP In CsProfe.GetDetail(String.Empty) Join FT In CsFunc.GetDetail("cod_funcao_tecnica in(" & at & ")") On EP.CODFUNCAOTECNICA Equals FT.PKCODFUNCAOTECNICA Join PF In CsProfi.GetDetail(String.Empty) On EP.CODPROFISSIONALFILIADO Equals PF.PKCODPROFISSIONALFILIADO Where EP.CODTIME = CsJo.CODEQUIPEA Select EP.CODPROFISSIONALFILIADO, PF.NOMPROFISSIONALFILIADO)
                    ' Same check, now against the second-assistant codes.
                    If ft1.Count > 0 Then
                        lblNomTecnicoCasa.Text = ft1(0).NOMPROFISSIONALFILIADO
                        CodTecnicoA = ft1(0).CODPROFISSIONALFILIADO
                    Else
                        'se nao tem tecnico, assist. tecnico 1 e 2, pegamos o capitao 
                        Dim ab = (From EJ In CsEscala.GetDetail(String.Empty) Join A In CsAt.GetDetail(String.Empty) On EJ.CODATLETA Equals A.PKCODATLETA Where EJ.CODTIME = CsJo.CODEQUIPEA And EJ.INDCAPITAO = True Select EJ.CODATLETA, A.NOMATLETA)
                        If ab.Count > 0 Then
                            lblNomTecnicoCasa.Text = ab(0).NOMATLETA
                            CodTecnicoA = ab(0).CODATLETA
                            ' At this point CodTecnicoA holds an athlete code rather than a
                            ' professional code. The flag is how later code can tell the two
                            ' apart.
                            bCapitaoTecnicoA = True
                        End If
                    End If
                End If
            End If

            ' The visitor side repeats the reset and the same four-step order, with CODEQUIPEB and
            ' lblNomTecnicoVisitante in place of the home values.
            CodTecnicoB = 0
            bCapitaoTecnicoB = False
            ' Same join as for the home team, but it keeps staff whose team is CODEQUIPEB.
            Dim ft2 = (From EP In CsProfe.GetDetail(String.Empty) Join FT In CsFunc.GetDetail("cod_funcao_tecnica in(" & codfun & ")") On EP.CODFUNCAOTECNICA Equals FT.PKCODFUNCAOTECNICA Join PF In CsProfi.GetDetail(String.Empty) On EP.CODPROFISSIONALFILIADO Equals PF.PKCODPROFISSIONALFILIADO Where EP.CODTIME = CsJo.CODEQUIPEB Select EP.CODPROFISSIONALFILIADO, PF.NOMPROFISSIONALFILIADO)
            If ft2.Count > 0 Then
                lblNomTecnicoVisitante.Text = ft2(0).NOMPROFISSIONALFILIADO
                CodTecnicoB = ft2(0).CODPROFISSIONALFILIADO
            Else
                'como nao achamos o tecnico, procuramos primeiro o assistente tecnico
                ft2 = (From EP In CsProfe.GetDetail(String.Empty) Join FT In CsFunc.GetDetail("cod_funcao_tecnica in(" & codassist & ")") On EP.CODFUNCAOTECNICA Equals FT.PKCODFUNCAOTECNICA Join PF In CsProfi.GetDetail(String.Empty) On EP.CODPROFISSIONALFILIADO Equals PF.PKCODPROFISSIONALFILIADO Where EP.CODTIME = CsJo.CODEQUIPEB Select EP.CODPROFISSIONALFILIADO, PF.NOMPROFISSIONALFILIADO)
                If ft2.Count > 0 Then
                    lblNomTecnicoVisitante.Text = ft2(0).NOMPROFISSIONALFILIADO
                    CodTecnicoB = ft2(0).CODPROFISSIONALFILIADO
                Else
                    'se nao tem assistente tecnico, procuramos o cod do assistente tecnico 2
                    ft2 = (From EP In CsProfe.GetDetail(String.Empty) Join FT In CsFunc.GetDetail("cod_funcao_tecnica in(" & at & ")") On EP.CODFUNCAOTECNICA Equals FT.PKCODFUNCAOTECNICA Join PF In CsProfi.GetDetail(String.Empty) On EP.CODPROFISSIONALFILIADO Equals PF.PKCODPROFISSIONALFILIADO Where EP.CODTIME = CsJo.CODEQUIPEB Select EP.CODPROFISSIONALFILIADO, PF.NOMPROFISSIONALFILIADO)
                    If ft2.Count > 0 Then
                        lblNomTecnicoVisitante.Text = ft2(0).NOMPROFISSIONALFILIADO
                        CodTecnicoB = ft2(0).CODPROFISSIONALFILIADO
                    Else
                        'se nao tem tecnico, assist. tecnico 1 e 2, pegamos o capitao 
                        Dim ab = (From EJ In CsEscala.GetDetail(String.Empty) Join A In CsAt.GetDetail(String.Empty) On EJ.CODATLETA Equals A.PKCODATLETA Where EJ.CODTIME = CsJo.CODEQUIPEB And EJ.INDCAPITAO = True Select EJ.CODATLETA, A.NOMATLETA)
                        If ab.Count > 0 Then
                            lblNomTecnicoVisitante.Text = ab(0).NOMATLETA
                            CodTecnicoB = ab(0).CODATLETA
                            ' Marks that CodTecnicoB holds the visiting captain's athlete code.
                            bCapitaoTecnicoB = True
                        End If
                    End If
                End If
            End If

            ' Focus moves to txtClick only after both labels have been filled; an exception skips
            ' this step.
            txtClick.Focus()
        Catch ex As Exception
            ' The rethrown exception carries the original message plus the method tag, passed
            ' through TrataErro. The original exception's type and stack trace are not carried
            ' along.
            Throw New Exception(GALRANIA.Tools.Properties.TrataErro(New Exception(ex.Message & " carregaTecnico -  linha: " & Erl)))
        End Try


    End Sub

End Class
