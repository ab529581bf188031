' Builds the data table for a volleyball point-by-point report and fills each row's image columns
' with a scaled marker for each point column. The row layout comes from criarEstruturaPontosVolei.
' The team is picked from the stage's left or right team code, using the team letter or iXnum, and
' the game comes from __Parametros.CodJogo. For each row, the stage numbers held in the NrPontoCol
' columns are matched against that team's actions in that game, joined to fault fundamentals, and
' the match chooses between a ball image and a vertical stroke. iXnum also decides how many
' columns are filled: four when 0, only the first when 1, and the first three when above 1.
Imports CalroLix.Configuracoes
Imports CalroLix.FuncoesGlobais
Imports CalroLix.ConstantesGlobais
Imports GALRANIA.Dados
Imports System.Linq
Imports System.IO
Imports CalroLix.Tipos
Imports System.Drawing
Imports GALRANIA.Negocio

Partial Public Module MRelatoriosBasquete
#Region "Campos"
#End Region

#Region "Relatórios"

    'rel_pontos-a-pontos-vfm'
    Public Function PontoAPontoVolei(ByVal iNumEtapa As Integer, ByVal sCodEquipe As String, Optional ByVal iXnum As Integer = 0) As DataTable

        ' The team letter is upper-cased both here and in the "A" test below, so "a" and "A"
        ' behave the same.
        Dim dtPontos = criarEstruturaPontosVolei(sCodEquipe.ToUpper, iNumEtapa, iXnum)

        'Definição de objetos que serão utilizados na geração do relatorio
        Dim oEST As New csAcaojogo
        Dim oFun As New csFundamento
        Dim oEtapa As New csEtapa
        Dim oTime As New csTime
        ' oTime and oJogo are filled in place by GetDetail, and their PKCODTIME and PKCODJOGO then
        ' filter every query in the loop.
        Dim oJogo As New csJogo

        'Definição de memory streams para ciração de Path so Sistema
        Dim msBolaJogadora As New MemoryStream
        Dim msBolaJogador As New MemoryStream
        ' Three PNG byte buffers are built once and reused; each row calls ToArray on them, so
        ' they must stay open until the loop ends.
        Dim msTracoVertical As New MemoryStream

        'Image para bytearray
        Using bolajoga As System.Drawing.Bitmap = My.Resources.bola_jogador_a
            ' bola_jogador_a goes into msBolaJogador, which is the True branch of the IIf calls
            ' below.
            bolajoga.Save(msBolaJogador, Imaging.ImageFormat.Png)
        End Using
        Using traco As System.Drawing.Bitmap = My.Resources.traco_diagonal_a
            ' The diagonal stroke is stored in msBolaJogadora, which is the False branch of those
            ' IIf calls.
            traco.Save(msBolaJogadora, Imaging.ImageFormat.Png)
        End Using
        Using tracoV As System.Drawing.Bitmap = My.Resources.traco_reto_v
            tracoV.Save(msTracoVertical, Imaging.ImageFormat.Png)
        End Using

        '---PEGO O NUMERO DA FASE / ETAPA
        Dim PossuiTimeOficial = From ET In oEtapa.GetDetail("") _
                                Where ET.NUMETAPA = iNumEtapa _
                                Select New With {ET.CODTIMEESQUERDA, ET.CODTIMEDIREITA}

        ' Only the first stage with this NUMETAPA is used; if there is none, the table is returned
        ' without any image work.
        If PossuiTimeOficial.Count > 0 Then
            If iXnum = 0 Then
                ' With iXnum 0, "A" maps to the left team and any other letter maps to the right
                ' team.
                If sCodEquipe.ToUpper = "A" Then
                    '---PEGO O ID TIME 
                    oTime.GetDetail(PossuiTimeOficial(0).CODTIMEESQUERDA)
                Else
                    oTime.GetDetail(PossuiTimeOficial(0).CODTIMEDIREITA)
                End If
            Else
                ' A nonzero iXnum overrides the letter: 1 and 3 take the right team and 2 takes
                ' the left; other values call no GetDetail, leaving oTime as constructed.
                Select Case iXnum
                    Case 1 : oTime.GetDetail(PossuiTimeOficial(0).CODTIMEDIREITA)
                    Case 2 : oTime.GetDetail(PossuiTimeOficial(0).CODTIMEESQUERDA)
                    Case 3 : oTime.GetDetail(PossuiTimeOficial(0).CODTIMEDIREITA)
                End Select
            End If
        Else
            Return dtPontos
        End If


        'NÚMERO DO JOGO 
        oJogo.GetDetail(__Parametros.CodJogo)

        ' These are declared outside the loop, so a variable not read for a row keeps its earlier
        ' value, which is 0 at first; with iXnum 1 only nrsetp is read, and columns 2 to 4 are
        ' never written.
        Dim nrsetp, nrsetp2, nrsetp3, nrsetp4 As Integer

        For Each dr In dtPontos.Rows
            ' Each NrPontoCol value is a stage number that is matched against AJ.NUMETAPA in the
            ' queries below.
            nrsetp = dr("NrPontoCol1")

            If iXnum = 0 Then
                nrsetp2 = dr("NrPontoCol2")
                nrsetp3 = dr("NrPontoCol3")
                nrsetp4 = dr("NrPontoCol4")
            Else
                If iXnum > 1 Then
                    nrsetp2 = dr("NrPontoCol2")
                    nrsetp3 = dr("NrPontoCol3")
                End If
            End If

            'nesse caso, o fundo, o fundo tem que ser a imagem inteira da bolinha
            'na foto, mas eu nao tenho como posicioná-la na foto
            Dim Ponto1time1 = From AJ In oEST.GetDetail("")
                              Join FU In oFun.GetDetail("")
                              On AJ.CODFUNDAMENTO Equals FU.PKCODFUNDAMENTO
                              Where _
                          AJ.CODTIME = oTime.PKCODTIME _
                          And AJ.CODJOGO = oJogo.PKCODJOGO _
                          And AJ.NUMETAPA = nrsetp _
                          And FU.INDFALTA = True
                              Select FU.INDFALTA

            ' The four queries differ only in the stage number; they are deferred, so the Count
            ' and the (0) index below each run GetDetail("") again.
            Dim Ponto2time1 = From AJ In oEST.GetDetail("")
                              Join FU In oFun.GetDetail("")
                              On AJ.CODFUNDAMENTO Equals FU.PKCODFUNDAMENTO
                              Where _
                          AJ.CODTIME = oTime.PKCODTIME _
                          And AJ.CODJOGO = oJogo.PKCODJOGO _
                          And AJ.NUMETAPA = nrsetp2 _
                          And FU.INDFALTA = True
                              Select FU.INDFALTA


            Dim Ponto3time1 = From AJ In oEST.GetDetail("")
                              Join FU In oFun.GetDetail("")
                              On AJ.CODFUNDAMENTO Equals FU.PKCODFUNDAMENTO
                              Where _
                          AJ.CODTIME = oTime.PKCODTIME _
                          And AJ.CODJOGO = oJogo.PKCODJOGO _
                          And AJ.NUMETAPA = nrsetp3 _
                          And FU.INDFALTA = True
                              Select FU.INDFALTA

            Dim Ponto4time1 = From AJ In oEST.GetDetail("")
                              Join FU In oFun.GetDetail("")
                              On AJ.CODFUNDAMENTO Equals FU.PKCODFUNDAMENTO
                              Where _
                          AJ.CODTIME = oTime.PKCODTIME _
                          And AJ.CODJOGO = oJogo.PKCODJOGO _
                          And AJ.NUMETAPA = nrsetp4 _
                          And FU.INDFALTA = True
                              Select FU.INDFALTA

            ' A point is treated as a fault when any action of this team in this game with that
            ' NUMETAPA has a fault fundamental. It then gets the ball marker, and otherwise the
            ' vertical stroke.
            If Ponto1time1.Count > 0 Then
                ' The query keeps only INDFALTA = True, so its first element is True and the IIf
                ' takes msBolaJogador; with iXnum 1 the image is scaled to 50.42796850394 by
                ' 15.12302362205, otherwise to 12.42822047244 by 11.71691338583.
                dr("ImgFundoPontoCol1") = redimensionarImagem(IIf(Ponto1time1(0), msBolaJogador.ToArray, msBolaJogadora.ToArray), IIf(iXnum = 1, 50.42796850394, 12.42822047244), IIf(iXnum = 1, 15.12302362205, 11.71691338583), Imaging.ImageFormat.Png) 'traco_diagonal_a
            Else
                ' The stroke keeps the same width but is one unit shorter with iXnum 1
                ' (14.12302362205) and three units shorter otherwise (8.71691338583).
                dr("ImgFundoPontoCol1") = redimensionarImagem(msTracoVertical.ToArray, IIf(iXnum = 1, 50.42796850394, 12.42822047244), IIf(iXnum = 1, 14.12302362205, 8.71691338583), Imaging.ImageFormat.Png)
            End If


            ' Columns 2 and 3 are filled for iXnum 0 or above 1, which matches the cases where
            ' nrsetp2 and nrsetp3 were read for this row.
            If (iXnum = 0) Or (iXnum > 1) Then
                If Ponto2time1.Count > 0 Then
                    ' Later columns use fixed sizes: 12 by 12 for the ball and 12 by 9 for the
                    ' stroke.
                    dr("ImgFundoPontoCol2") = redimensionarImagem(IIf(Ponto2time1(0), msBolaJogador.ToArray, msBolaJogadora.ToArray), 12, 12, Imaging.ImageFormat.Png) 'traco_diagonal_a
                Else
                    dr("ImgFundoPontoCol2") = redimensionarImagem(msTracoVertical.ToArray, 12, 9, Imaging.ImageFormat.Png)
                End If
            End If

            If (iXnum = 0) Or (iXnum > 1) Then
                If Ponto3time1.Count > 0 Then
                    dr("ImgFundoPontoCol3") = redimensionarImagem(IIf(Ponto3time1(0), msBolaJogador.ToArray, msBolaJogadora.ToArray), 12, 12, Imaging.ImageFormat.Png) 'traco_diagonal_a
                Else
                    dr("ImgFundoPontoCol3") = redimensionarImagem(msTracoVertical.ToArray, 12, 9, Imaging.ImageFormat.Png)
                End If
            End If


            ' Column 4 is filled only in the iXnum 0 layout, the only case where nrsetp4 is read.
            If iXnum = 0 Then
                If Ponto4time1.Count > 0 And iXnum = 0 Then
                    dr("ImgFundoPontoCol4") = redimensionarImagem(IIf(Ponto4time1(0), msBolaJogador.ToArray, msBolaJogadora.ToArray), 12, 12, Imaging.ImageFormat.Png) 'traco_diagonal_a
                Else
                    dr("ImgFundoPontoCol4") = redimensionarImagem(msTracoVertical.ToArray, 12, 9, Imaging.ImageFormat.Png)
                End If
            End If

        Next

        ' The streams are released only after every row has taken its byte copies.
        msBolaJogador.Dispose()
        msBolaJogadora.Dispose()
        msTracoVertical.Dispose()
        ' The table returned is the one from criarEstruturaPontosVolei, with its image columns
        ' written in place.
        Return dtPontos

    End Function

#End Region

End Module
