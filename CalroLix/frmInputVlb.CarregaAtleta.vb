' Builds the court view for one team in the current set of a volleyball match. It reads the team's
' roster for the game and, for each player, works out the sanction level, the captain and libero
' flags and the starting position. The starting six come from the set record matching
' __Parametros.CodJogo and iNumEtapa: the left side is read as the local team and the right side
' as the visitor, and each code is passed through VerificaSubstituicao. The results are stored in
' the shared list lAtletasA or lAtletasB, and are also written to the position labels, the picture
' boxes and the bench grid. Any failure is rethrown as a new exception whose message is built
' through Tools.Properties.TrataErro.
Imports DBEsumula
Imports DBEsumula.SQLCommands
Imports System.Windows.Forms
Imports System.Data.SqlClient
Imports System.Xml.Linq

Imports GALRANIA
Imports GALRANIA.Tools

Partial Public Class frmInputVlb
    Inherits Form

    Public Sub carregaAtleta(ByVal iCodTime As Integer)
        Try
            Dim oRedLib As New GALRANIA.Dados.csRedesignacaolibero
            Dim oItemEscalacao As New GALRANIA.Dados.csEscalacaojogo
            Dim oItemFundamento As New GALRANIA.Dados.csFundamento
            Dim oLance As New GALRANIA.Dados.csAcaojogo
            Dim oAtleta As New GALRANIA.Dados.csAtleta
            Dim oEtapa As New GALRANIA.Dados.csEtapa
            Dim oTime As New GALRANIA.Dados.csTime
            Dim oJogo As New GALRANIA.Dados.csJogo
            Dim CODTIMELOCAL As Integer
            Dim CODTIMEVISITANTE As Integer
            Dim aTitularesTimeA() As Integer = New Integer(5) {}
            Dim aTitularesTimeB() As Integer = New Integer(5) {}
            Dim lAtletasTemp As New List(Of clsAtletasVolei)
            ' Loads the game record. Its PKCODJOGO filters the roster below, and its CODEQUIPEA
            ' later decides whether the list is stored as team A or team B.
            oJogo.GetDetail(__Parametros.CodJogo)

            ''RECUPERAR TITULARES INICIAIS DE CADA TIME
            Dim oEtp = From ET In oEtapa.GetDetail("")
                        Where ET.CODJOGO = __Parametros.CodJogo _
                        And ET.NUMETAPA = iNumEtapa
            ' Indexing the query runs its filter again on every access. If no set row matches, the
            ' element is Nothing, this first property read throws, and control goes to the Catch
            ' block. Index i of each array holds the starter for court position i + 1; for
            ' example, aTitularesTimeA(3) is position 4.
            aTitularesTimeA(0) = VerificaSubstituicao(oEtp(0).CODTIMEESQUERDA, oEtp(0).CODATLETA1A)
            aTitularesTimeA(1) = VerificaSubstituicao(oEtp(0).CODTIMEESQUERDA, oEtp(0).CODATLETA2A)
            aTitularesTimeA(2) = VerificaSubstituicao(oEtp(0).CODTIMEESQUERDA, oEtp(0).CODATLETA3A)
            aTitularesTimeA(3) = VerificaSubstituicao(oEtp(0).CODTIMEESQUERDA, oEtp(0).CODATLETA4A)
            aTitularesTimeA(4) = VerificaSubstituicao(oEtp(0).CODTIMEESQUERDA, oEtp(0).CODATLETA5A)
            aTitularesTimeA(5) = VerificaSubstituicao(oEtp(0).CODTIMEESQUERDA, oEtp(0).CODATLETA6A)
            aTitularesTimeB(0) = VerificaSubstituicao(oEtp(0).CODTIMEDIREITA, oEtp(0).CODATLETA1B)
            aTitularesTimeB(1) = VerificaSubstituicao(oEtp(0).CODTIMEDIREITA, oEtp(0).CODATLETA2B)
            aTitularesTimeB(2) = VerificaSubstituicao(oEtp(0).CODTIMEDIREITA, oEtp(0).CODATLETA3B)
            aTitularesTimeB(3) = VerificaSubstituicao(oEtp(0).CODTIMEDIREITA, oEtp(0).CODATLETA4B)
            aTitularesTimeB(4) = VerificaSubstituicao(oEtp(0).CODTIMEDIREITA, oEtp(0).CODATLETA5B)
            aTitularesTimeB(5) = VerificaSubstituicao(oEtp(0).CODTIMEDIREITA, oEtp(0).CODATLETA6B)
            ' The left team of this set is treated as local and the right team as visitor. Any
            ' iCodTime other than the left team's code is handled as the visitor everywhere below.
            CODTIMELOCAL = oEtp(0).CODTIMEESQUERDA
            CODTIMEVISITANTE = oEtp(0).CODTIMEDIREITA

            ' Runs once for each roster row of this team in this game. The inner join drops rows
            ' whose athlete code has no athlete record.
            For Each eItem In From EJ In oItemEscalacao.GetDetail("") _
                                Join ATL In oAtleta.GetDetail("") _
                                        On EJ.CODATLETA Equals ATL.PKCODATLETA _
                                Where EJ.CODJOGO = oJogo.PKCODJOGO _
                                And EJ.CODTIME = iCodTime _
                                Select EJ.NUMCAMISA, EJ.INDLIBERO, ATL.NOMATLETA, EJ.INDTITULAR, EJ.CODATLETA, EJ.INDCAPITAO

                Dim ItAtleta As New clsAtletasVolei

                ' Lists this athlete's actions with the fundamento name and the set each happened
                ' in. The joins drop actions that lack an athlete or fundamento record.
                Dim ListaLances = From AJ In oLance.GetDetail("") _
                                  Join ATL In oAtleta.GetDetail("") _
                                        On AJ.CODATLETA Equals ATL.PKCODATLETA _
                                  Join FU In oItemFundamento.GetDetail("") _
                                        On AJ.CODFUNDAMENTO Equals FU.PKCODFUNDAMENTO _
                                  Where AJ.CODATLETA = eItem.CODATLETA _
                                  Select FU.INDPONTO, FU.NOMFUNDAMENTO, AJ.NUMETAPA

                With ItAtleta

                    ' A row here means the athlete was the former libero in a libero redesignation
                    ' for this game.
                    Dim ListaRedlib = From rl In oRedLib.GetDetail("")
                                      Where rl.CODANTIGOLIBERO = eItem.CODATLETA _
                                      And rl.CODJOGO = __Parametros.CodJogo _
                                      Select rl.PKCODREDESIGNACAOLIBERO

                    ' A redesignation gives level 3 outright, and the action history is then not
                    ' read. Otherwise the loop raises the level: a disqualification sets 3 and
                    ' stops, a warning sets 1 only while the level is 0 or 1, and an exclusion
                    ' sets 2 only if it happened in the current set. Example: a warning in set 1
                    ' and an exclusion in set 2, loaded with iNumEtapa 2, give 1 and then 2;
                    ' loaded for set 3, the result stays 1.
                    If ListaRedlib.Count > 0 Then
                        .iPenalidade = 3
                    Else
                        For Each eLance In ListaLances
                            If eLance.NOMFUNDAMENTO = "DESQUALIFICAÇÃO" Then
                                .iPenalidade = 3
                                Exit For
                            ElseIf eLance.NOMFUNDAMENTO = "ADVERTÊNCIA" And .iPenalidade <= 1 Then
                                .iPenalidade = 1
                            ElseIf (eLance.NOMFUNDAMENTO = "PENALIDADE" Or eLance.NOMFUNDAMENTO = "RETARDO") And .iPenalidade <= 1 Then
                                ' Penalty and delay entries never change the level; this branch
                                ' only keeps them away from the exclusion test.
                                Continue For
                            ElseIf eLance.NOMFUNDAMENTO = "EXCLUSÃO" And eLance.NUMETAPA = iNumEtapa Then
                                .iPenalidade = 2
                            End If
                        Next
                    End If

                    .bCapitao = eItem.INDCAPITAO
                    .codAtleta = eItem.CODATLETA
                    ' A former libero from a redesignation is shown as a regular player, even if
                    ' the roster row still flags libero.
                    If ListaRedlib.Count > 0 Then
                        .bLibero = False
                    Else
                        .bLibero = eItem.INDLIBERO
                    End If
                    .numAtleta = eItem.NUMCAMISA
                    .nomAtleta = eItem.NOMATLETA

                    'VERIFICA TITULARES DA EQUIPE A
                    If iCodTime = CODTIMELOCAL Then
                        ' Select Case takes the first matching case, so if one code sits in two
                        ' slots, only the lower position is kept. Non-starters get bTitular False,
                        ' and numPosicao is not set for them.
                        Select Case eItem.CODATLETA
                            Case aTitularesTimeA(0) 'CODATLETA1A
                                .numPosicao = 1
                                .bTitular = True
                            Case aTitularesTimeA(1) 'CODATLETA2A
                                .numPosicao = 2
                                .bTitular = True
                            Case aTitularesTimeA(2) 'CODATLETA3A
                                .numPosicao = 3
                                .bTitular = True
                            Case aTitularesTimeA(3) 'CODATLETA4A
                                .numPosicao = 4
                                .bTitular = True
                            Case aTitularesTimeA(4) 'CODATLETA5A
                                .numPosicao = 5
                                .bTitular = True
                            Case aTitularesTimeA(5) 'CODATLETA6A
                                .numPosicao = 6
                                .bTitular = True
                            Case Else
                                .bTitular = False
                        End Select
                    Else
                        Select Case eItem.CODATLETA
                            Case aTitularesTimeB(0) 'CODATLETA1B
                                .numPosicao = 1
                                .bTitular = True
                            Case aTitularesTimeB(1) 'CODATLETA2B
                                .numPosicao = 2
                                .bTitular = True
                            Case aTitularesTimeB(2) 'CODATLETA3B
                                .numPosicao = 3
                                .bTitular = True
                            Case aTitularesTimeB(3) 'CODATLETA4B
                                .numPosicao = 4
                                .bTitular = True
                            Case aTitularesTimeB(4) 'CODATLETA5B
                                .numPosicao = 5
                                .bTitular = True
                            Case aTitularesTimeB(5) 'CODATLETA6B
                                .numPosicao = 6
                                .bTitular = True
                            Case Else
                                .bTitular = False
                        End Select
                    End If
                End With
                ' Each starter writes its shirt number into the label for its position. Labels for
                ' positions with no matching roster row keep their earlier text.
                lAtletasTemp.Add(ItAtleta) 'cada atleta
                If ItAtleta.bTitular = True Then
                    If iCodTime = CODTIMELOCAL Then
                        Select Case ItAtleta.numPosicao
                            Case 1
                                LblC1.Text = ItAtleta.numAtleta
                            Case 2
                                LblC2.Text = ItAtleta.numAtleta
                            Case 3
                                LblC3.Text = ItAtleta.numAtleta
                            Case 4
                                LblC4.Text = ItAtleta.numAtleta
                            Case 5
                                LblC5.Text = ItAtleta.numAtleta
                            Case 6
                                LblC6.Text = ItAtleta.numAtleta
                        End Select
                    Else
                        Select Case ItAtleta.numPosicao
                            Case 1
                                LblV1.Text = ItAtleta.numAtleta
                            Case 2
                                LblV2.Text = ItAtleta.numAtleta
                            Case 3
                                LblV3.Text = ItAtleta.numAtleta
                            Case 4
                                LblV4.Text = ItAtleta.numAtleta
                            Case 5
                                LblV5.Text = ItAtleta.numAtleta
                            Case 6
                                LblV6.Text = ItAtleta.numAtleta
                        End Select
                    End If
                End If
            Next
            ' The list is stored by the game's team A, not by the set side. A team playing on the
            ' right in this set can therefore still end up in lAtletasA.
            If iCodTime = oJogo.CODEQUIPEA Then
                lAtletasA = lAtletasTemp
            Else
                lAtletasB = lAtletasTemp
            End If
            ' While the line-up's captain is off court, the captain chosen during play (captain history) stands.
            If Not lAtletasTemp.Any(Function(a) a.bCapitao And a.bTitular) Then AtualizaCapitao(iCodTime, 0)
            '------------------------
            'Pintar os liberos iniciais
            If iCodTime = CODTIMELOCAL Then
                ' Each label's text is converted with CInt, so every position label must hold a
                ' number by now; empty or non-numeric text throws and goes to the Catch block. The
                ' picture box returned by each call replaces the field.
                pb1C = DefineBordaLibero(pb1C, CODTIMELOCAL, CInt(LblC1.Text))
                pb2C = DefineBordaLibero(pb2C, CODTIMELOCAL, CInt(LblC2.Text))
                pb3C = DefineBordaLibero(pb3C, CODTIMELOCAL, CInt(LblC3.Text))
                pb4C = DefineBordaLibero(pb4C, CODTIMELOCAL, CInt(LblC4.Text))
                pb5C = DefineBordaLibero(pb5C, CODTIMELOCAL, CInt(LblC5.Text))
                pb6C = DefineBordaLibero(pb6C, CODTIMELOCAL, CInt(LblC6.Text))
            Else
                pb1V = DefineBordaLibero(pb1V, CODTIMEVISITANTE, CInt(LblV1.Text))
                pb2V = DefineBordaLibero(pb2V, CODTIMEVISITANTE, CInt(LblV2.Text))
                pb3V = DefineBordaLibero(pb3V, CODTIMEVISITANTE, CInt(LblV3.Text))
                pb4V = DefineBordaLibero(pb4V, CODTIMEVISITANTE, CInt(LblV4.Text))
                pb5V = DefineBordaLibero(pb5V, CODTIMEVISITANTE, CInt(LblV5.Text))
                pb6V = DefineBordaLibero(pb6V, CODTIMEVISITANTE, CInt(LblV6.Text))
            End If
            If iCodTime = CODTIMELOCAL Then
                ' The bench grid shows non-starters sorted by shirt number. IIf evaluates both
                ' branches before choosing, so lAtletasA and lAtletasB must both be non-Nothing
                ' here, even though only the list just stored is displayed.
                dgvTitularCasa.DataSource = IIf(oJogo.CODEQUIPEA = iCodTime, lAtletasA.FindAll(Function(x) Not x.bTitular).ToList.OrderBy(Function(x) x.numAtleta).ToList, lAtletasB.FindAll(Function(x) Not x.bTitular).ToList.OrderBy(Function(x) x.numAtleta).ToList)
            Else
                dgvTitularVisitante.DataSource = IIf(oJogo.CODEQUIPEA = iCodTime, lAtletasA.FindAll(Function(x) Not x.bTitular).ToList.OrderBy(Function(x) x.numAtleta).ToList, lAtletasB.FindAll(Function(x) Not x.bTitular).ToList.OrderBy(Function(x) x.numAtleta).ToList)
            End If
        Catch ex As Exception
            ' The caller gets a plain Exception. Its message is whatever TrataErro returns for the
            ' original message tagged with the method name and the Erl() value; the original
            ' exception's type and stack are not attached.
            Throw New Exception(Tools.Properties.TrataErro(New Exception(ex.Message & " - carregaAtleta - linha: " & Erl())))
        End Try
    End Sub
End Class
