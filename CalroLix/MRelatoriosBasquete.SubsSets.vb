' Builds the substitution grid for one team in one set of the current game: the six starting shirt
' numbers and, for each starter, the player who replaced him, with the score when he came in and
' when he went back out. It first works out which team of the set to report, using a side letter
' or a numeric selector. Then it reads that set's lineup columns to find the six starters, and
' then scans the set's substitutions once per starter. The game comes from the shared
' MGlobal.__Parametros.CodJogo, so that value must be set before the call. Every lookup goes
' through the GetDetail methods of the GALRANIA.Dados record classes, and the result table from
' createTableSubsSets holds at most one row.
Imports GALRANIA.Dados

Partial Public Module MRelatoriosBasquete


    ''' <summary>
    ''' Returns the table with no rows when no set has number iNumEtapa, and with exactly one row
    ''' otherwise. A non-zero iXnum takes precedence over sCodEquipe when choosing the team.
    ''' </summary>
    Public Function montaSubsSets(ByVal sCodEquipe As String, ByVal iNumEtapa As String, Optional ByVal iXnum As Integer = 0) As DataTable

        ' The column layout comes from createTableSubsSets; this method writes Iniciante1 to 6,
        ' Substituto1 to 6, TempoEntrada1 to 6 and TempoSaida1 to 6.
        Dim ret As DataTable = createTableSubsSets()

        ' cls has two roles: it is the source of lineup lists for the joins, and, after GetDetail
        ' is called with a primary key, it holds one lineup record whose NUMCAMISA is read; that
        ' reload happens inside each substitution block.
        Dim cls As New GALRANIA.Dados.csEscalacaojogo
        Dim clssubs As New GALRANIA.Dados.csSubstituicao
        Dim clscomp As New GALRANIA.Dados.csCompeticao
        Dim clsatleta As New GALRANIA.Dados.csAtleta
        Dim clsetapa As New GALRANIA.Dados.csEtapa
        Dim j As New GALRANIA.Dados.csJogo
        Dim tm As New GALRANIA.Dados.csTime

        ' Athlete codes of the six starters, by position. A 0 marks a position where no starter
        ' was found, and its substitution block is then skipped.
        Dim iCodAtletaEntr1 As Integer = 0
        Dim iCodAtletaEntr2 As Integer = 0
        Dim iCodAtletaEntr3 As Integer = 0
        Dim iCodAtletaEntr4 As Integer = 0
        Dim iCodAtletaEntr5 As Integer = 0
        Dim iCodAtletaEntr6 As Integer = 0

        ' Loads the game from the shared game code, then uses that game's competition code to load
        ' the competition record.
        j.GetDetail(MGlobal.__Parametros.CodJogo)
        clscomp.GetDetail(j.CODCOMPETICAO)

        ' Each set with the requested number yields its left and right team codes; only the first
        ' match, equipes(0), is used below.
        Dim equipes = From ET In clsetapa.GetDetail(String.Empty)
                              Where ET.NUMETAPA = iNumEtapa
                              Select ET.CODTIMEESQUERDA, ET.CODTIMEDIREITA

        Dim row As DataRow
        If equipes.Count > 0 Then
            ' With iXnum 0 the side letter decides: "a" or "A" gives the left team and any other
            ' text the right team. With iXnum 1 or 3 the right team is loaded and with 2 the left
            ' one. Any other number loads no team, so tm stays as it was constructed.
            If iXnum = 0 Then
                If sCodEquipe.ToUpper = "A" Then
                    tm.GetDetail(equipes(0).CODTIMEESQUERDA)
                Else
                    tm.GetDetail(equipes(0).CODTIMEDIREITA)
                End If
            Else
                Select Case iXnum
                    Case 1
                        tm.GetDetail(equipes(0).CODTIMEDIREITA)
                    Case 2
                        tm.GetDetail(equipes(0).CODTIMEESQUERDA)
                    Case 3
                        tm.GetDetail(equipes(0).CODTIMEDIREITA)
                End Select
            End If
        Else
            ' No set with this number: the table is returned with its columns but without any row.
            Return ret
        End If

        ' Inside this block .CodJogo reads the shared game code, the same value used to load j
        ' above.
        With MGlobal.__Parametros

            ' Starters are the set's athletes in positions 1 to 6 of this team (the A columns hold
            ' the left team's). The inner joins drop a lineup row that has no matching athlete.
            Dim iniciantes = From ET In clsetapa.GetDetail("")
                             Join EJ In cls.GetDetail("")
                             On If(ET.CODTIMEESQUERDA = tm.PKCODTIME, ET.CODATLETA1A, ET.CODATLETA1B) Equals EJ.CODATLETA
                             Join ATL In clsatleta.GetDetail("")
                             On EJ.CODATLETA Equals ATL.PKCODATLETA
                             Where EJ.CODTIME = tm.PKCODTIME _
                             And EJ.CODJOGO = .CodJogo _
                             And ET.NUMETAPA = iNumEtapa
                             Select ATL.NOMATLETA, EJ.NUMCAMISA, ATL.PKCODATLETA

            ' Same query as for position 1 but on the position-2 columns (2A for the left team, 2B
            ' otherwise); positions 3 to 6 below follow the same pattern with their own columns.
            Dim iniciantes2 = From ET In clsetapa.GetDetail("")
                             Join EJ In cls.GetDetail("")
                             On If(ET.CODTIMEESQUERDA = tm.PKCODTIME, ET.CODATLETA2A, ET.CODATLETA2B) Equals EJ.CODATLETA
                             Join ATL In clsatleta.GetDetail("")
                             On EJ.CODATLETA Equals ATL.PKCODATLETA
                             Where EJ.CODTIME = tm.PKCODTIME _
                             And EJ.CODJOGO = .CodJogo _
                             And ET.NUMETAPA = iNumEtapa
                             Select ATL.NOMATLETA, EJ.NUMCAMISA, ATL.PKCODATLETA
            Dim iniciantes3 = From ET In clsetapa.GetDetail("")
                             Join EJ In cls.GetDetail("")
                             On If(ET.CODTIMEESQUERDA = tm.PKCODTIME, ET.CODATLETA3A, ET.CODATLETA3B) Equals EJ.CODATLETA
                             Join ATL In clsatleta.GetDetail("")
                             On EJ.CODATLETA Equals ATL.PKCODATLETA
                             Where EJ.CODTIME = tm.PKCODTIME _
                             And EJ.CODJOGO = .CodJogo _
                             And ET.NUMETAPA = iNumEtapa
                             Select ATL.NOMATLETA, EJ.NUMCAMISA, ATL.PKCODATLETA
            Dim iniciantes4 = From ET In clsetapa.GetDetail("")
                             Join EJ In cls.GetDetail("")
                             On If(ET.CODTIMEESQUERDA = tm.PKCODTIME, ET.CODATLETA4A, ET.CODATLETA4B) Equals EJ.CODATLETA
                             Join ATL In clsatleta.GetDetail("")
                             On EJ.CODATLETA Equals ATL.PKCODATLETA
                             Where EJ.CODTIME = tm.PKCODTIME _
                             And EJ.CODJOGO = .CodJogo _
                             And ET.NUMETAPA = iNumEtapa
                             Select ATL.NOMATLETA, EJ.NUMCAMISA, ATL.PKCODATLETA
            Dim iniciantes5 = From ET In clsetapa.GetDetail("")
                             Join EJ In cls.GetDetail("")
                             On If(ET.CODTIMEESQUERDA = tm.PKCODTIME, ET.CODATLETA5A, ET.CODATLETA5B) Equals EJ.CODATLETA
                             Join ATL In clsatleta.GetDetail("")
                             On EJ.CODATLETA Equals ATL.PKCODATLETA
                             Where EJ.CODTIME = tm.PKCODTIME _
                             And EJ.CODJOGO = .CodJogo _
                             And ET.NUMETAPA = iNumEtapa
                             Select ATL.NOMATLETA, EJ.NUMCAMISA, ATL.PKCODATLETA
            Dim iniciantes6 = From ET In clsetapa.GetDetail("")
                             Join EJ In cls.GetDetail("")
                             On If(ET.CODTIMEESQUERDA = tm.PKCODTIME, ET.CODATLETA6A, ET.CODATLETA6B) Equals EJ.CODATLETA
                             Join ATL In clsatleta.GetDetail("")
                             On EJ.CODATLETA Equals ATL.PKCODATLETA
                             Where EJ.CODTIME = tm.PKCODTIME _
                             And EJ.CODJOGO = .CodJogo _
                             And ET.NUMETAPA = iNumEtapa
                             Select ATL.NOMATLETA, EJ.NUMCAMISA, ATL.PKCODATLETA

            ' Each query is deferred, so Count and the (0) index each run it again against fresh
            ' GetDetail lists. (0) is the first match in the order GetDetail returns its records,
            ' so if a position matches more than one lineup row, only the first counts.
            iCodAtletaEntr1 = If(iniciantes.Count > 0, iniciantes(0).PKCODATLETA, 0)
            iCodAtletaEntr2 = If(iniciantes2.Count > 0, iniciantes2(0).PKCODATLETA, 0)
            iCodAtletaEntr3 = If(iniciantes3.Count > 0, iniciantes3(0).PKCODATLETA, 0)
            iCodAtletaEntr4 = If(iniciantes4.Count > 0, iniciantes4(0).PKCODATLETA, 0)
            iCodAtletaEntr5 = If(iniciantes5.Count > 0, iniciantes5(0).PKCODATLETA, 0)
            iCodAtletaEntr6 = If(iniciantes6.Count > 0, iniciantes6(0).PKCODATLETA, 0)

            ' One row holds all six positions; its cells are filled position by position and it is
            ' added to the table only at the end.
            row = ret.NewRow

            ' A position with no starter found shows shirt number 0 rather than an empty cell.
            row.Item("Iniciante1") = If(iniciantes.Count > 0, iniciantes(0).NUMCAMISA, 0)
            row.Item("Iniciante2") = If(iniciantes2.Count > 0, iniciantes2(0).NUMCAMISA, 0)
            row.Item("Iniciante3") = If(iniciantes3.Count > 0, iniciantes3(0).NUMCAMISA, 0)
            row.Item("Iniciante4") = If(iniciantes4.Count > 0, iniciantes4(0).NUMCAMISA, 0)
            row.Item("Iniciante5") = If(iniciantes5.Count > 0, iniciantes5(0).NUMCAMISA, 0)
            row.Item("Iniciante6") = If(iniciantes6.Count > 0, iniciantes6(0).NUMCAMISA, 0)

            ' Looks for a substitution of this set where this starter left. Its entering player becomes the
            ' substitute, and its two point counts give the score at entry. The joins keep only
            ' substitutions where both players have lineup rows; a libero replacement is no
            ' substitution.
            If iCodAtletaEntr1 <> 0 Then
                '1
                Dim subs1 = From SU In clssubs.GetDetail("")
                             Join EJentr In cls.GetDetail("")
                             On SU.CODATLETAENTRADA Equals EJentr.CODATLETA
                             Join EJsaid In cls.GetDetail("")
                             On SU.CODATLETASAIDA Equals EJsaid.CODATLETA
                             Where EJsaid.CODATLETA = iCodAtletaEntr1 And SU.NUMETAPA = iNumEtapa And Not EJentr.INDLIBERO And Not EJsaid.INDLIBERO
                             Select SU.CODATLETAENTRADA, SU.QTDPONTOA, SU.QTDPONTOB

                ' When no substitution is found where this starter left, Substituto1,
                ' TempoEntrada1 and TempoSaida1 are not assigned in the row. Only the first
                ' matching substitution is reported, so a starter who left the court twice in the
                ' set shows only his first replacement.
                If subs1.Count > 0 Then
                    ' The entering player's lineup row for this game is found by a filter text
                    ' built from the athlete code and the game code. esc(0) needs at least one
                    ' row; on an empty list the List(Of T) indexer throws
                    ' ArgumentOutOfRangeException.
                    Dim esc As List(Of GALRANIA.Dados.csEscalacaojogoFields) = cls.GetDetail("cod_atleta = " & subs1(0).CODATLETAENTRADA & " and cod_jogo = " & MGlobal.__Parametros.CodJogo)
                    ' Loading by primary key puts that lineup record into cls itself, so the next
                    ' line reads the entering player's shirt number from it.
                    cls.GetDetail(esc(0).PKCODESCALACAOJOGO)
                    row.Item("Substituto1") = cls.NUMCAMISA
                    ' Score at entry, written as "A:B" from the substitution's two point counts:
                    ' for example, QTDPONTOA 12 and QTDPONTOB 9 give "12:9".
                    row.Item("TempoEntrada1") = subs1(0).QTDPONTOA & ":" & subs1(0).QTDPONTOB

                    ' Same search as for the starter, but with the substitute as the player
                    ' leaving, which gives the moment he left the court in this set.
                    Dim subQuandoSaiu1 = From SU In clssubs.GetDetail("")
                             Join EJentr In cls.GetDetail("")
                             On SU.CODATLETAENTRADA Equals EJentr.CODATLETA
                             Join EJsaid In cls.GetDetail("")
                             On SU.CODATLETASAIDA Equals EJsaid.CODATLETA
                             Where EJsaid.CODATLETA = subs1(0).CODATLETAENTRADA And SU.NUMETAPA = iNumEtapa And Not EJentr.INDLIBERO And Not EJsaid.INDLIBERO
                             Select SU.CODATLETAENTRADA, SU.QTDPONTOA, SU.QTDPONTOB


                    ' For example, a substitute who entered at 12:9 and was himself replaced at
                    ' 18:15 gets TempoSaida1 "18:15", while one who stayed on court gets an empty
                    ' text.
                    If subQuandoSaiu1.Count > 0 Then
                        'Entrou e depois saiu
                        row.Item("TempoSaida1") = subQuandoSaiu1(0).QTDPONTOA & ":" & subQuandoSaiu1(0).QTDPONTOB
                    Else
                        row.Item("TempoSaida1") = ""
                    End If

                End If
                '1
            End If

            ' Position 2 repeats the position-1 steps on its own columns and codes.
            If iCodAtletaEntr2 <> 0 Then
                Dim subs2 = From SU In clssubs.GetDetail("")
                             Join EJentr In cls.GetDetail("")
                             On SU.CODATLETAENTRADA Equals EJentr.CODATLETA
                             Join EJsaid In cls.GetDetail("")
                             On SU.CODATLETASAIDA Equals EJsaid.CODATLETA
                             Where EJsaid.CODATLETA = iCodAtletaEntr2 And SU.NUMETAPA = iNumEtapa And Not EJentr.INDLIBERO And Not EJsaid.INDLIBERO
                             Select SU.CODATLETAENTRADA, SU.QTDPONTOA, SU.QTDPONTOB

                ' As for position 1, a starter who never left keeps Substituto2, TempoEntrada2 and
                ' TempoSaida2 unassigned.
                If subs2.Count > 0 Then
                    ' Same lookup as for position 1, with the same need for at least one lineup
                    ' row of the entering player in this game.
                    Dim esc As List(Of GALRANIA.Dados.csEscalacaojogoFields) = cls.GetDetail("cod_atleta = " & subs2(0).CODATLETAENTRADA & " and cod_jogo = " & MGlobal.__Parametros.CodJogo)
                    cls.GetDetail(esc(0).PKCODESCALACAOJOGO)
                    row.Item("Substituto2") = cls.NUMCAMISA
                    row.Item("TempoEntrada2") = subs2(0).QTDPONTOA & ":" & subs2(0).QTDPONTOB

                    ' The local name subQuandoSaiu1 is reused here, but it holds the search for
                    ' when the position-2 substitute left.
                    Dim subQuandoSaiu1 = From SU In clssubs.GetDetail("")
                             Join EJentr In cls.GetDetail("")
                             On SU.CODATLETAENTRADA Equals EJentr.CODATLETA
                             Join EJsaid In cls.GetDetail("")
                             On SU.CODATLETASAIDA Equals EJsaid.CODATLETA
                             Where EJsaid.CODATLETA = subs2(0).CODATLETAENTRADA And SU.NUMETAPA = iNumEtapa And Not EJentr.INDLIBERO And Not EJsaid.INDLIBERO
                             Select SU.CODATLETAENTRADA, SU.QTDPONTOA, SU.QTDPONTOB

                    If subQuandoSaiu1.Count > 0 Then
                        'Entrou e depois saiu
                        row.Item("TempoSaida2") = subQuandoSaiu1(0).QTDPONTOA & ":" & subQuandoSaiu1(0).QTDPONTOB
                    Else
                        row.Item("TempoSaida2") = ""
                    End If

                End If
            End If

            ' Position 3 follows the same steps; a starter code of 0 skips the block and leaves
            ' its three substitution columns unassigned.
            If iCodAtletaEntr3 <> 0 Then
                Dim subs3 = From SU In clssubs.GetDetail("")
                             Join EJentr In cls.GetDetail("")
                             On SU.CODATLETAENTRADA Equals EJentr.CODATLETA
                             Join EJsaid In cls.GetDetail("")
                             On SU.CODATLETASAIDA Equals EJsaid.CODATLETA
                             Where EJsaid.CODATLETA = iCodAtletaEntr3 And SU.NUMETAPA = iNumEtapa And Not EJentr.INDLIBERO And Not EJsaid.INDLIBERO
                             Select SU.CODATLETAENTRADA, SU.QTDPONTOA, SU.QTDPONTOB

                If subs3.Count > 0 Then
                    ' Reloads cls with the entering player's lineup row, so cls.NUMCAMISA on the
                    ' next line is his shirt number and not the previous position's.
                    Dim esc As List(Of GALRANIA.Dados.csEscalacaojogoFields) = cls.GetDetail("cod_atleta = " & subs3(0).CODATLETAENTRADA & " and cod_jogo = " & MGlobal.__Parametros.CodJogo)
                    cls.GetDetail(esc(0).PKCODESCALACAOJOGO)
                    row.Item("Substituto3") = cls.NUMCAMISA
                    row.Item("TempoEntrada3") = subs3(0).QTDPONTOA & ":" & subs3(0).QTDPONTOB

                    Dim subQuandoSaiu3 = From SU In clssubs.GetDetail("")
                             Join EJentr In cls.GetDetail("")
                             On SU.CODATLETAENTRADA Equals EJentr.CODATLETA
                             Join EJsaid In cls.GetDetail("")
                             On SU.CODATLETASAIDA Equals EJsaid.CODATLETA
                             Where EJsaid.CODATLETA = subs3(0).CODATLETAENTRADA And SU.NUMETAPA = iNumEtapa And Not EJentr.INDLIBERO And Not EJsaid.INDLIBERO
                             Select SU.CODATLETAENTRADA, SU.QTDPONTOA, SU.QTDPONTOB

                    If subQuandoSaiu3.Count > 0 Then
                        'Entrou e depois saiu
                        row.Item("TempoSaida3") = subQuandoSaiu3(0).QTDPONTOA & ":" & subQuandoSaiu3(0).QTDPONTOB
                    Else
                        row.Item("TempoSaida3") = ""
                    End If

                End If
            End If

            ' Position 4, same steps: the first substitution of this set where the starter left,
            ' the shirt number of the player who came in, and his entry and exit scores.
            If iCodAtletaEntr4 <> 0 Then
                '4
                Dim subs4 = From SU In clssubs.GetDetail("")
                             Join EJentr In cls.GetDetail("")
                             On SU.CODATLETAENTRADA Equals EJentr.CODATLETA
                             Join EJsaid In cls.GetDetail("")
                             On SU.CODATLETASAIDA Equals EJsaid.CODATLETA
                             Where EJsaid.CODATLETA = iCodAtletaEntr4 And SU.NUMETAPA = iNumEtapa And Not EJentr.INDLIBERO And Not EJsaid.INDLIBERO
                             Select SU.CODATLETAENTRADA, SU.QTDPONTOA, SU.QTDPONTOB

                If subs4.Count > 0 Then
                    Dim esc As List(Of GALRANIA.Dados.csEscalacaojogoFields) = cls.GetDetail("cod_atleta = " & subs4(0).CODATLETAENTRADA & " and cod_jogo = " & MGlobal.__Parametros.CodJogo)
                    cls.GetDetail(esc(0).PKCODESCALACAOJOGO)
                    row.Item("Substituto4") = cls.NUMCAMISA
                    row.Item("TempoEntrada4") = subs4(0).QTDPONTOA & ":" & subs4(0).QTDPONTOB

                    Dim subQuandoSaiu4 = From SU In clssubs.GetDetail("")
                             Join EJentr In cls.GetDetail("")
                             On SU.CODATLETAENTRADA Equals EJentr.CODATLETA
                             Join EJsaid In cls.GetDetail("")
                             On SU.CODATLETASAIDA Equals EJsaid.CODATLETA
                             Where EJsaid.CODATLETA = subs4(0).CODATLETAENTRADA And SU.NUMETAPA = iNumEtapa And Not EJentr.INDLIBERO And Not EJsaid.INDLIBERO
                             Select SU.CODATLETAENTRADA, SU.QTDPONTOA, SU.QTDPONTOB

                    If subQuandoSaiu4.Count > 0 Then
                        'Entrou e depois saiu
                        row.Item("TempoSaida4") = subQuandoSaiu4(0).QTDPONTOA & ":" & subQuandoSaiu4(0).QTDPONTOB
                    Else
                        row.Item("TempoSaida4") = ""
                    End If

                End If
                '4
            End If

            ' Position 5, same steps; the exit score comes from a later substitution of this set
            ' where the substitute is the player leaving.
            If iCodAtletaEntr5 <> 0 Then
                '5
                Dim subs5 = From SU In clssubs.GetDetail("")
                             Join EJentr In cls.GetDetail("")
                             On SU.CODATLETAENTRADA Equals EJentr.CODATLETA
                             Join EJsaid In cls.GetDetail("")
                             On SU.CODATLETASAIDA Equals EJsaid.CODATLETA
                             Where EJsaid.CODATLETA = iCodAtletaEntr5 And SU.NUMETAPA = iNumEtapa And Not EJentr.INDLIBERO And Not EJsaid.INDLIBERO
                             Select SU.CODATLETAENTRADA, SU.QTDPONTOA, SU.QTDPONTOB

                If subs5.Count > 0 Then
                    Dim esc As List(Of GALRANIA.Dados.csEscalacaojogoFields) = cls.GetDetail("cod_atleta = " & subs5(0).CODATLETAENTRADA & " and cod_jogo = " & MGlobal.__Parametros.CodJogo)
                    cls.GetDetail(esc(0).PKCODESCALACAOJOGO)
                    row.Item("Substituto5") = cls.NUMCAMISA
                    row.Item("TempoEntrada5") = subs5(0).QTDPONTOA & ":" & subs5(0).QTDPONTOB

                    Dim subQuandoSaiu5 = From SU In clssubs.GetDetail("")
                             Join EJentr In cls.GetDetail("")
                             On SU.CODATLETAENTRADA Equals EJentr.CODATLETA
                             Join EJsaid In cls.GetDetail("")
                             On SU.CODATLETASAIDA Equals EJsaid.CODATLETA
                             Where EJsaid.CODATLETA = subs5(0).CODATLETAENTRADA And SU.NUMETAPA = iNumEtapa And Not EJentr.INDLIBERO And Not EJsaid.INDLIBERO
                             Select SU.CODATLETAENTRADA, SU.QTDPONTOA, SU.QTDPONTOB

                    If subQuandoSaiu5.Count > 0 Then
                        'Entrou e depois saiu
                        row.Item("TempoSaida5") = subQuandoSaiu5(0).QTDPONTOA & ":" & subQuandoSaiu5(0).QTDPONTOB
                    Else
                        row.Item("TempoSaida5") = ""
                    End If

                End If
                '5
            End If

            ' Position 6, the last of the fixed positions, same steps as the others.
            If iCodAtletaEntr6 <> 0 Then
                '6
                Dim subs6 = From SU In clssubs.GetDetail("")
                             Join EJentr In cls.GetDetail("")
                             On SU.CODATLETAENTRADA Equals EJentr.CODATLETA
                             Join EJsaid In cls.GetDetail("")
                             On SU.CODATLETASAIDA Equals EJsaid.CODATLETA
                             Where EJsaid.CODATLETA = iCodAtletaEntr6 And SU.NUMETAPA = iNumEtapa And Not EJentr.INDLIBERO And Not EJsaid.INDLIBERO
                             Select SU.CODATLETAENTRADA, SU.QTDPONTOA, SU.QTDPONTOB

                If subs6.Count > 0 Then
                    Dim esc As List(Of GALRANIA.Dados.csEscalacaojogoFields) = cls.GetDetail("cod_atleta = " & subs6(0).CODATLETAENTRADA & " and cod_jogo = " & MGlobal.__Parametros.CodJogo)
                    cls.GetDetail(esc(0).PKCODESCALACAOJOGO)
                    row.Item("Substituto6") = cls.NUMCAMISA
                    row.Item("TempoEntrada6") = subs6(0).QTDPONTOA & ":" & subs6(0).QTDPONTOB

                    Dim subQuandoSaiu6 = From SU In clssubs.GetDetail("")
                             Join EJentr In cls.GetDetail("")
                             On SU.CODATLETAENTRADA Equals EJentr.CODATLETA
                             Join EJsaid In cls.GetDetail("")
                             On SU.CODATLETASAIDA Equals EJsaid.CODATLETA
                             Where EJsaid.CODATLETA = subs6(0).CODATLETAENTRADA And SU.NUMETAPA = iNumEtapa And Not EJentr.INDLIBERO And Not EJsaid.INDLIBERO
                             Select SU.CODATLETAENTRADA, SU.QTDPONTOA, SU.QTDPONTOB

                    If subQuandoSaiu6.Count > 0 Then
                        'Entrou e depois saiu
                        row.Item("TempoSaida6") = subQuandoSaiu6(0).QTDPONTOA & ":" & subQuandoSaiu6(0).QTDPONTOB
                    Else
                        row.Item("TempoSaida6") = ""
                    End If

                End If
                '6
            End If

            ' The row is added once, after all six positions, so a call that reaches this point
            ' returns exactly one row.
            ret.Rows.Add(row)
        End With
        Return ret
    End Function

End Module
