' Drives the volleyball scoring screen frmInputVlb and its dialogs through reflection on a game
' database that each test builds with GameDb.Criar, then checks both the screen's controls and the
' rows it writes. Abrir seeds a competition, two teams of 14 line-up players and set 1, sets the
' MGlobal.__Parametros the screen reads, and opens the screen. Tests then call private handlers
' with Chamar or Clicar, set private fields with Campo, and read results with Texto, Posicoes,
' Lista, Acoes and GetDetail queries. ComMensagens wraps the steps that open modal windows, and a
' WinForms timer closes, fills or answers those windows. xUnit runs the tests of one collection
' one after another, so the shared fAnterior and global parameters are never used by two tests at
' once.
Imports System.IO
Imports System.Reflection
Imports System.Windows.Forms
Imports GALRANIA.Dados
Imports CalroLix
Imports Xunit

''' <summary>The volleyball match screen (frmInputVlb) driven through its own handlers on a game database.</summary>
<Collection("Volei")>
Public Class VoleiTests

    ''' <summary>
    ''' Screen opened by the latest Abrir. A test that fails before its f.Close leaves that screen
    ''' alive, and the next Abrir uses this reference to stop its countdown timer.
    ''' </summary>
    Private Shared fAnterior As frmInputVlb

    ' Game with teams 1 (left, serving) and 2 (right): shirts 1-6 start, 7-13 on the bench, 14 is the libero.
    Private Function Abrir(Optional ByVal iLiberoEm5B As Boolean = False) As frmInputVlb
        ' Rows are submitted in dependency order (competition, clubs, teams, game, athletes and
        ' line-up, then set 1), and each later row takes the key that an earlier Submit filled in.
        GameDb.Criar()
        ' The tests below rely on these values: a set ends at 25 points with a two-point lead, and
        ' set 5 is the deciding set, where the teams change sides at 8.
        Dim oComp As New csCompeticao With {.NOMCOMPETICAO = "Liga", .QTDPERIODOS = 5, .QTDPONTOSET = 25, .QTDPONTOSETDESEMPATE = 15, .CODMODALIDADEESPORTIVA = 4, .Status = MConfig.enumDBStatus.Add}
        oComp.Submit()
        ' aTimes(0) is the home team (A) and aTimes(1) the visitor (B); aAtletas(t, n) holds the
        ' athlete key of team t's shirt n, and column 0 stays unused.
        Dim aTimes(1) As Integer, aAtletas(1, 14) As Integer
        For t As Integer = 0 To 1
            Dim oClube As New csFiliado With {.NOMRAZAOSOCIAL = "CLUBE " & (t + 1), .Status = MConfig.enumDBStatus.Add}
            oClube.Submit()
            Dim oTime As New csTime With {.NOMTIME = "TIME " & (t + 1), .CODFILIADO = oClube.PKCODFILIADO, .Status = MConfig.enumDBStatus.Add}
            oTime.Submit()
            aTimes(t) = oTime.PKCODTIME
        Next
        Dim oJogo As New csJogo With {.CODCOMPETICAO = oComp.PKCODCOMPETICAO, .CODEQUIPEA = aTimes(0), .CODEQUIPEB = aTimes(1), .DATJOGO = Date.Now, .Status = MConfig.enumDBStatus.Add}
        oJogo.Submit()
        For t As Integer = 0 To 1
            For n As Integer = 1 To 14
                ' The athlete's club is read back from the team row, so each athlete belongs to
                ' the club of the team it plays for.
                Dim oAtl As New csAtleta With {.NOMATLETA = "Atleta " & t & "-" & n, .CODFILIADO = New csTime().GetDetail("").First(Function(TI) TI.PKCODTIME = aTimes(t)).CODFILIADO, .Status = MConfig.enumDBStatus.Add}
                oAtl.Submit()
                aAtletas(t, n) = oAtl.PKCODATLETA
                ' Shirts 1-6 start, shirt 1 is captain and shirt 14 is the libero, which leaves
                ' 7-13 on the bench; every row is marked for the report.
                Dim oEsc As New csEscalacaojogo With {.CODJOGO = oJogo.PKCODJOGO, .CODATLETA = oAtl.PKCODATLETA, .CODTIME = aTimes(t), .NUMCAMISA = n,
                    .INDTITULAR = n <= 6, .INDCAPITAO = n = 1, .INDLIBERO = n = 14, .INDRELATORIO = True, .Status = MConfig.enumDBStatus.Add}
                oEsc.Submit()
            Next
        Next
        ' Positions 1 to 6 of both teams hold shirts 1 to 6 in order, with A on the left and
        ' serving; iLiberoEm5B puts B's libero (shirt 14) in position 5 instead of shirt 5.
        Dim oEt As New csEtapa With {.NUMETAPA = 1, .CODJOGO = oJogo.PKCODJOGO, .CODTIMESAQUE = aTimes(0), .CODTIMEA = aTimes(0), .CODTIMEB = aTimes(1),
            .CODTIMEESQUERDA = aTimes(0), .CODTIMEDIREITA = aTimes(1), .DATINICIO = Date.Now, .Status = MConfig.enumDBStatus.Add,
            .CODATLETA1A = aAtletas(0, 1), .CODATLETA2A = aAtletas(0, 2), .CODATLETA3A = aAtletas(0, 3), .CODATLETA4A = aAtletas(0, 4), .CODATLETA5A = aAtletas(0, 5), .CODATLETA6A = aAtletas(0, 6),
            .CODATLETA1B = aAtletas(1, 1), .CODATLETA2B = aAtletas(1, 2), .CODATLETA3B = aAtletas(1, 3), .CODATLETA4B = aAtletas(1, 4), .CODATLETA5B = aAtletas(1, If(iLiberoEm5B, 14, 5)), .CODATLETA6B = aAtletas(1, 6)}
        oEt.Submit()
        ' The screen takes the game and teams from these globals, so they must be set before its
        ' constructor runs; the tests read CodEquipeA and CodEquipeB back from here.
        With MGlobal.__Parametros
            .CodJogo = oJogo.PKCODJOGO : .CodEquipeA = aTimes(0) : .CodEquipeB = aTimes(1) : .NomAcesso = "teste" : .CodModalidade = 4
        End With
        ' The screen keeps the set in BaseDirectory & "Tempo_Jogo_<cod>.xml" (the test host's BaseDirectory has no final "/").
        File.Delete(AppDomain.CurrentDomain.BaseDirectory & "Tempo_Jogo_" & oJogo.PKCODJOGO & ".xml")
        ' A screen that a failed test left open keeps its countdown (System.Timers.Timer) running: the previous test's one is stopped.
        If fAnterior IsNot Nothing Then CType(GetType(frmInputVlb).GetField("TimerJogo", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(fAnterior), Timers.Timer).Stop()
        ' The fourth colour, Vermelho, is the one LiberoEmQuadraComACorDeLibero sees requested for
        ' the visitor's libero.
        Dim f As New frmInputVlb("Azul", "Branco", "Amarelo", "Vermelho")
        fAnterior = f
        f.Show()
        ' DoEvents lets the messages queued by Show be processed before the test reads any
        ' control.
        Application.DoEvents()
        Return f
    End Function

    ''' <summary>
    ''' Finds the first method, public or private, with this name and argument count, invokes it and
    ''' pumps the message queue. An exception raised inside arrives wrapped in a
    ''' TargetInvocationException, and the boxed result is either compared as an Integer or ignored.
    ''' </summary>
    Private Shared Function Chamar(ByVal f As frmInputVlb, ByVal sNome As String, ParamArray aArgs As Object()) As Object
        Dim m = GetType(frmInputVlb).GetMethods(BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).
            First(Function(x) x.Name = sNome AndAlso x.GetParameters().Length = aArgs.Length)
        Dim r = m.Invoke(f, aArgs)
        Application.DoEvents()
        Return r
    End Function

    Private Shared Sub Clicar(ByVal f As frmInputVlb, ByVal sHandler As String)
        ' Event handlers are called with (Nothing, EventArgs.Empty), as a click with no sender.
        Chamar(f, sHandler, Nothing, EventArgs.Empty)
    End Sub

    Private Shared Sub Campo(ByVal f As frmInputVlb, ByVal sNome As String, ByVal oValor As Object)
        ' Writes a private instance field directly, instead of going through the user's pick on
        ' the screen; a misspelled name makes GetField return Nothing, and then SetValue fails.
        GetType(frmInputVlb).GetField(sNome, BindingFlags.Instance Or BindingFlags.NonPublic).SetValue(f, oValor)
    End Sub

    Private Shared Function Texto(ByVal f As frmInputVlb, ByVal sControle As String) As String
        ' Also searches nested containers, and takes the first control with that name.
        Return f.Controls.Find(sControle, True)(0).Text
    End Function

    Private Shared Function Atleta(ByVal iTime As Integer, ByVal iCamisa As Integer) As Integer
        ' Athlete key of team iTime's shirt iCamisa, read from the line-up rows that Abrir wrote.
        Return New csEscalacaojogo().GetDetail("").First(Function(EJ) EJ.CODTIME = iTime AndAlso EJ.NUMCAMISA = iCamisa).CODATLETA
    End Function

    Private Shared Function Acoes(ByVal iFundamento As Integer) As List(Of csAcaojogoFields)
        ' Every action row with this fundamento code, across all sets and both teams, in the order
        ' GetDetail returns them.
        Return New csAcaojogo().GetDetail("").Where(Function(AJ) AJ.CODFUNDAMENTO = iFundamento).ToList()
    End Function

    ''' <summary>Closes every message box the screen opens while <paramref name="a"/> runs and returns their texts;
    ''' <paramref name="aDialogo"/>, if given, first fills and saves each other dialog (closed if it stays open);
    ''' with <paramref name="bSim"/> each message box is answered Yes.</summary>
    Private Shared Function ComMensagens(ByVal a As Action, Optional ByVal aDialogo As Action(Of Form) = Nothing, Optional ByVal bSim As Boolean = False) As List(Of String)
        ' lFeitos makes sure each window is handled only once, although the timer keeps ticking
        ' every 200 ms while that window stays open.
        Dim lTextos As New List(Of String), lFeitos As New HashSet(Of Form)
        ' A System.Windows.Forms.Timer ticks through the UI message loop, so it fires while a()
        ' sits in a ShowDialog's modal loop or in DoEvents, and that is when the windows get
        ' handled.
        Using t As New Timer With {.Interval = 200}
            AddHandler t.Tick, Sub()
                                   ' ToList takes a snapshot, because closing a form changes
                                   ' Application.OpenForms during the loop.
                                   For Each oForm As Form In Application.OpenForms.Cast(Of Form)().ToList()
                                       If oForm.Modal AndAlso lFeitos.Add(oForm) Then
                                           ' Mono's message box keeps its text in msgbox_text; other dialogs show their title.
                                           Dim oTexto = oForm.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic)
                                           ' Each entry is the title, a space and, for a message
                                           ' box, its text; other dialogs give only their title
                                           ' and a trailing space.
                                           lTextos.Add(oForm.Text & " " & If(oTexto Is Nothing, "", CStr(oTexto.GetValue(oForm))))
                                           ' The filler runs before the close check below, so a
                                           ' dialog that saves and closes itself is not closed a
                                           ' second time.
                                           If oTexto Is Nothing AndAlso aDialogo IsNot Nothing Then aDialogo(oForm)
                                           ' Setting DialogResult on a modal form ends its
                                           ' ShowDialog with that result; without bSim the box is
                                           ' simply closed, which is not a Yes.
                                           If oTexto IsNot Nothing AndAlso bSim Then
                                               oForm.DialogResult = DialogResult.Yes
                                           ElseIf Not oForm.IsDisposed AndAlso oForm.Visible Then
                                               oForm.Close()
                                           End If
                                       End If
                                   Next
                               End Sub
            t.Start()
            a()
        End Using
        Return lTextos
    End Function

    ''' <summary>
    ''' VerificaVencedorSet takes A's score, then B's, and returns 0 until one side has 25 with a
    ''' two-point lead; otherwise it returns that side's team: 24-22 and 25-24 give 0, 25-23 and
    ''' 27-25 give A, and 24-26 gives B.
    ''' </summary>
    <Fact>
    Public Sub SetTerminaNosPontosDaCompeticaoComDoisDeVantagem()
        Dim f = Abrir()
        Dim iEsquerda = MGlobal.__Parametros.CodEquipeA
        Assert.Equal(0, Chamar(f, "VerificaVencedorSet", 24, 22))
        Assert.Equal(0, Chamar(f, "VerificaVencedorSet", 25, 24))
        Assert.Equal(iEsquerda, Chamar(f, "VerificaVencedorSet", 25, 23))
        Assert.Equal(iEsquerda, Chamar(f, "VerificaVencedorSet", 27, 25))
        Assert.Equal(MGlobal.__Parametros.CodEquipeB, Chamar(f, "VerificaVencedorSet", 24, 26))
        f.Close()
    End Sub

    ''' <summary>
    ''' A serves, so a point for B is a side-out and B rotates: each label takes the shirt from the
    ''' next position and position 6 gets the shirt from 1, so 1-6 becomes 2,3,4,5,6,1. Undo must
    ''' restore the labels and the score and delete the action row.
    ''' </summary>
    <Fact>
    Public Sub PontoDoRecebedorRodaEDesfazerRestauraRodizio()
        Dim f = Abrir()
        Dim aAntes = Enumerable.Range(1, 6).Select(Function(i) Texto(f, "LblV" & i)).ToList()
        Clicar(f, "btnPontoVisitante_Click")
        Assert.Equal("1", Texto(f, "btnPontosEquipeB"))
        Assert.Equal(aAntes.Skip(1).Concat(aAntes.Take(1)), Enumerable.Range(1, 6).Select(Function(i) Texto(f, "LblV" & i)))
        Assert.Equal(MGlobal.__Parametros.CodEquipeB, Acoes(48).Single().CODTIME)

        Chamar(f, "MontaDesfazerAcao")
        Assert.Equal("0", Texto(f, "btnPontosEquipeB"))
        Assert.Equal(aAntes, Enumerable.Range(1, 6).Select(Function(i) Texto(f, "LblV" & i)))
        Assert.Empty(Acoes(48))
        f.Close()
    End Sub

    ''' <summary>
    ''' Only the first six attempts are recorded; the seventh shows the limit message, and the
    ''' counter ends at 6.
    ''' </summary>
    <Fact>
    Public Sub SeisSubstituicoesPorSet()
        Dim f = Abrir()
        Dim iTime = MGlobal.__Parametros.CodEquipeA
        Dim lMsg = ComMensagens(Sub()
                                    ' Shirts 2-6 go off for 7-11, 7 gives the place back to 2, then 8 for 13 is one too many.
                                    Dim aSai = {2, 3, 4, 5, 6, 7, 8}, aEntra = {7, 8, 9, 10, 11, 2, 13}
                                    For i As Integer = 0 To 6
                                        Campo(f, "iCodAtletaSelecionado", Atleta(iTime, aSai(i)))
                                        Campo(f, "iCodReservaSelecionado", Atleta(iTime, aEntra(i)))
                                        Chamar(f, "Substituicao", iTime, False)
                                    Next
                                End Sub)
        Assert.Equal(6, New csSubstituicao().GetDetail("").Count)
        Assert.Contains(lMsg, Function(s) s.Contains("limite de substitui"))
        Assert.EndsWith(": 6", Texto(f, "btnSubstituicoesCasa"))
        f.Close()
    End Sub

    ''' <summary>
    ''' The side-out rotates B and moves the libero from position 5 to position 4 in the front row,
    ''' so the screen warns and then opens the substitution dialog.
    ''' </summary>
    <Fact>
    Public Sub LiberoNaoVaiParaARede()
        Dim f = Abrir(iLiberoEm5B:=True)
        Dim lMsg = ComMensagens(Sub() Clicar(f, "btnPontoVisitante_Click"))
        Assert.Contains(lMsg, Function(s) s.Contains("libero não pode ficar nas posições 2,3 ou 4"))
        Assert.Contains(lMsg, Function(s) s.StartsWith("Substituição"))
        f.Close()
    End Sub

    ''' <summary>
    ''' The first delay records one 54 action and no point; the second records another 54 plus a 51
    ''' for the other team, which gives B its point.
    ''' </summary>
    <Fact>
    Public Sub SegundoRetardoDaPontoAoAdversario()
        Dim f = Abrir()
        Clicar(f, "btnRetardoCasa_Click")
        Assert.Single(Acoes(54))
        Assert.Empty(Acoes(51))
        Clicar(f, "btnRetardoCasa_Click")
        Assert.Equal(2, Acoes(54).Count)
        Assert.Equal(MGlobal.__Parametros.CodEquipeB, Acoes(51).Single().CODTIME)
        Assert.Equal("1", Texto(f, "btnPontosEquipeB"))
        f.Close()
    End Sub

    ''' <summary>
    ''' The first sanction is recorded on B's shirt 2; a second one, on a different player of B,
    ''' still becomes a 51 point for A.
    ''' </summary>
    <Fact>
    Public Sub AdvertenciaDepoisPenalidadeEPedidoDeTempo()
        Dim f = Abrir()
        Dim iTimeB = MGlobal.__Parametros.CodEquipeB
        Campo(f, "iCodAtletaSelecionado", Atleta(iTimeB, 2))
        Clicar(f, "btnFaltaAVisitante_Click")
        Assert.Equal(Atleta(iTimeB, 2), Acoes(52).Single().CODATLETA)
        Campo(f, "iCodAtletaSelecionado", Atleta(iTimeB, 3))
        Clicar(f, "btnFaltaAVisitante_Click")
        Assert.Equal(MGlobal.__Parametros.CodEquipeA, Acoes(51).Single().CODTIME)
        Assert.Equal("1", Texto(f, "btnPontosEquipeA"))

        ComMensagens(Sub() Clicar(f, "btnTotalPedidoTempoEquipeB_Click"))
        Assert.Equal(iTimeB, New csPedidotempo().GetDetail("").Single().CODTIME)
        f.Close()
    End Sub

    ''' <summary>
    ''' Reads a private List(Of clsAtletasVolei) field, which is the in-memory player list the
    ''' screen keeps for one team (lAtletasA or lAtletasB).
    ''' </summary>
    Private Shared Function Lista(ByVal f As frmInputVlb, ByVal sCampo As String) As List(Of clsAtletasVolei)
        Return CType(GetType(frmInputVlb).GetField(sCampo, BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(f), List(Of clsAtletasVolei))
    End Function

    Private Shared Sub Privado(ByVal o As Object, ByVal sNome As String, ParamArray aArgs As Object())
        ' Works like Chamar, but on any object and by name only, so it suits the dialogs; an
        ' overloaded name makes GetMethod throw AmbiguousMatchException.
        o.GetType().GetMethod(sNome, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).Invoke(o, aArgs)
        Application.DoEvents()
    End Sub

    Private Shared Sub Preencher(ByVal d As Form, ByVal sControle As String, ByVal sTexto As String)
        d.Controls.Find(sControle, True)(0).Text = sTexto
    End Sub

    ''' <summary>Selects the row of athlete <paramref name="iCodAtleta"/> in a dialog's athlete list box.</summary>
    Private Shared Sub Escolher(ByVal d As Form, ByVal sLista As String, ByVal iCodAtleta As Integer)
        Dim lb = CType(d.Controls.Find(sLista, True)(0), ListBox)
        ' Items are DataRowView rows, matched by their Cod_Atleta column so the choice does not
        ' depend on list order; if nothing matches, First throws.
        lb.SelectedIndex = Enumerable.Range(0, lb.Items.Count).First(Function(i) CInt(CType(lb.Items(i), Data.DataRowView)("Cod_Atleta")) = iCodAtleta)
    End Sub

    ''' <summary>User "juiz" (password 123) for official 1, scheduled in function <paramref name="iFuncao"/> (19: 1st referee, priority 1).</summary>
    Private Shared Sub Oficial(Optional ByVal iFuncao As Integer = 19)
        ' Call runs a method on a new object without a variable. The password is stored through
        ' GALRANIA.Security.EncryptString, so the dialogs can be filled with the plain 123.
        Call New csEscalaoficial With {.CODOFICIAL = 1, .CODFUNCAOOFICIAL = iFuncao, .Status = MConfig.enumDBStatus.Add}.Submit()
        Call New csUsuario With {.NOMACESSO = "juiz", .DSCSENHA = New GALRANIA.Security().EncryptString("123"), .CODOFICIAL = 1, .Status = MConfig.enumDBStatus.Add}.Submit()
    End Sub

    ''' <summary>Opens the screen again on the same game (resume), returning the messages it showed.</summary>
    Private Shared Function Reabrir(ByVal f As frmInputVlb, ByRef lMsg As List(Of String)) As frmInputVlb
        ' The old screen is closed first, so only one screen of the game is open, and the messages
        ' shown by the constructor or Show are collected. Callers that don't need them pass
        ' Nothing to the ByRef parameter.
        f.Close()
        Dim g As frmInputVlb = Nothing
        lMsg = ComMensagens(Sub()
                                g = New frmInputVlb("Azul", "Branco", "Amarelo", "Vermelho")
                                g.Show()
                            End Sub)
        Return g
    End Function

    Private Shared Function Posicoes(ByVal f As frmInputVlb, ByVal sLado As String) As List(Of String)
        ' Shirt numbers shown in positions 1 to 6 of one side: sLado "C" reads LblC1-6 and "V"
        ' reads LblV1-6.
        Return Enumerable.Range(1, 6).Select(Function(i) Texto(f, "Lbl" & sLado & i)).ToList()
    End Function

    ''' <summary>
    ''' The dialog swaps reserve 12 for starter 3 with the referee's login; 12 must take 3's place
    ''' without moving anyone else, and must keep it after the screen is opened again.
    ''' </summary>
    <Fact>
    Public Sub SubstituicaoExcepcionalComLoginDoArbitro()
        Dim f = Abrir()
        Oficial()
        Dim iTime = MGlobal.__Parametros.CodEquipeA
        ' Side-outs both ways: the home team has rotated once when the substitution comes.
        Clicar(f, "btnPontoVisitante_Click")
        Clicar(f, "btnPontoCasa_Click")
        Dim aAntes = Posicoes(f, "C")
        ComMensagens(Sub() Clicar(f, "btnSubExcepCasa_Click"), Sub(d)
                                                                   Escolher(d, "clReservas", Atleta(iTime, 12))
                                                                   Escolher(d, "clTitulares", Atleta(iTime, 3))
                                                                   Preencher(d, "txtUserArbitro", "juiz") : Preencher(d, "txtSenhaArbitro", "123")
                                                                   Privado(d, "btnSalvar_Click", Nothing, EventArgs.Empty)
                                                               End Sub)
        Assert.Equal(aAntes.Select(Function(s) If(s = "3", "12", s)), Posicoes(f, "C"))
        Assert.Equal(Atleta(iTime, 12), New csSubstituicao().GetDetail("").Single().CODATLETAENTRADA)
        Dim aDepois = Posicoes(f, "C")
        f = Reabrir(f, Nothing)
        Assert.Equal(aDepois, Posicoes(f, "C"))
        f.Close()
    End Sub

    ''' <summary>
    ''' The dialog names B's shirt 10 as the new libero. The saved row links the old libero (14),
    ''' the new one and the team, and the screen's own list marks 10 as libero.
    ''' </summary>
    <Fact>
    Public Sub RedesignacaoDoLibero()
        Dim f = Abrir()
        Dim iTime = MGlobal.__Parametros.CodEquipeB
        ComMensagens(Sub() Clicar(f, "btnRedLiberoVisitante_Click"), Sub(d)
                                                                         Escolher(d, "clReservas", Atleta(iTime, 10))
                                                                         Privado(d, "btnSalvar_Click", Nothing, EventArgs.Empty)
                                                                     End Sub)
        Dim oRed = New csRedesignacaolibero().GetDetail("").Single()
        Assert.Equal({Atleta(iTime, 14), Atleta(iTime, 10), iTime}, {oRed.CODANTIGOLIBERO, oRed.CODNOVOLIBERO, oRed.CODTIME})
        Assert.True(Lista(f, "lAtletasB").Single(Function(a) a.numAtleta = 10).bLibero)
        f.Close()
    End Sub

    ''' <summary>
    ''' Taking the captain (shirt 1) off opens a dialog for a new captain on court. Shirt 4 is
    ''' chosen and one history row is written; reopening the screen must neither ask again nor lose
    ''' shirt 4.
    ''' </summary>
    <Fact>
    Public Sub CapitaoSubstituidoPedeNovoCapitao()
        Dim f = Abrir()
        Dim iTime = MGlobal.__Parametros.CodEquipeA
        Campo(f, "iCodAtletaSelecionado", Atleta(iTime, 1))
        Campo(f, "iCodReservaSelecionado", Atleta(iTime, 7))
        ComMensagens(Sub() Chamar(f, "Substituicao", iTime, False), Sub(d)
                                                                        CType(d.Controls.Find("lbCap", True)(0), ListBox).SelectedValue = Atleta(iTime, 4)
                                                                        Privado(d, "btnSalvar_Click", Nothing, EventArgs.Empty)
                                                                    End Sub)
        Assert.Equal(4, Lista(f, "lAtletasA").Single(Function(a) a.bCapitao).numAtleta)
        Assert.Single(New csHistoricocapitao().GetDetail(""))
        Dim lMsg As List(Of String) = Nothing
        f = Reabrir(f, lMsg)
        Assert.DoesNotContain(lMsg, Function(s) s.Contains("capitão em quadra"))
        Assert.Equal(4, Lista(f, "lAtletasA").Single(Function(a) a.bCapitao).numAtleta)
        f.Close()
    End Sub

    <Fact>
    Public Sub AcertoDeRodizioSalvaAsPosicoesDaGrade()
        Dim f = Abrir()
        Oficial()
        Dim aAntes = Posicoes(f, "C")
        ComMensagens(Sub() Clicar(f, "btnARcasa_Click"), Sub(d)
                                                             ' Each starter moves one place back: the one at 2 goes to 1, and so on.
                                                             For Each oRow As DataGridViewRow In CType(d.Controls.Find("dgvTitulares", True)(0), DataGridView).Rows
                                                                 ' Column 3 holds the position: (p + 4) Mod 6 + 1
                                                                 ' maps 2 to 1, 1 to 6 and 6 to 5, the same shift as
                                                                 ' one rotation.
                                                                 oRow.Cells(3).Value = (CInt(oRow.Cells(3).Value) + 4) Mod 6 + 1
                                                             Next
                                                             Preencher(d, "txtUserArbitro", "juiz") : Preencher(d, "txtSenhaArbitro", "123")
                                                             Privado(d, "btnSalvar_Click", Nothing, EventArgs.Empty)
                                                         End Sub)
        Assert.Equal(aAntes.Skip(1).Concat(aAntes.Take(1)), Posicoes(f, "C"))
        f.Close()
    End Sub

    ''' <summary>
    ''' Each team's first improper request is only a message, with no point; the home team's second
    ''' becomes a point for B, and all three are written as 75 actions.
    ''' </summary>
    <Fact>
    Public Sub SegundaSolicitacaoIndevidaDoTimeDaPonto()
        Dim f = Abrir()
        Dim lMsg = ComMensagens(Sub()
                                    Clicar(f, "btnSIcasa_Click")
                                    Clicar(f, "btnSIvisitante_Click")
                                End Sub)
        Assert.Equal(2, lMsg.Where(Function(s) s.Contains("1º Solicitação")).Count)
        Assert.Equal({"0", "0"}, {Texto(f, "btnPontosEquipeA"), Texto(f, "btnPontosEquipeB")})
        Assert.Contains("Ponto para o adversário", ComMensagens(Sub() Clicar(f, "btnSIcasa_Click")).Single())
        Assert.Equal(3, Acoes(75).Count)
        Assert.Equal({"0", "1"}, {Texto(f, "btnPontosEquipeA"), Texto(f, "btnPontosEquipeB")})
        ' Counted again in set 2, set 1 is the visitor's (the requests are no points of their own).
        Call New csEtapa With {.NUMETAPA = 2, .CODJOGO = MGlobal.__Parametros.CodJogo, .CODTIMEESQUERDA = MGlobal.__Parametros.CodEquipeA, .CODTIMEDIREITA = MGlobal.__Parametros.CodEquipeB, .Status = MConfig.enumDBStatus.Add}.Submit()
        ' With iNumEtapa at 2, carregaPontos reloads both teams, so the set buttons count set 1 as
        ' finished.
        Campo(f, "iNumEtapa", 2)
        Chamar(f, "carregaPontos", MGlobal.__Parametros.CodEquipeA)
        Chamar(f, "carregaPontos", MGlobal.__Parametros.CodEquipeB)
        Assert.Equal({"0", "1"}, {Texto(f, "btnPlacarSetA"), Texto(f, "btnPlacarSetB")})
        f.Close()
    End Sub

    ''' <summary>
    ''' Both teams call a time-out and the second one is deleted: only A's row and count remain, the
    ''' countdown panel is hidden and point entry is enabled again.
    ''' </summary>
    <Fact>
    Public Sub ExcluirTempoDoLadoEParaContagem()
        Dim f = Abrir()
        ComMensagens(Sub()
                         Clicar(f, "btnTotalPedidoTempoEquipeA_Click")
                         Clicar(f, "btnTotalPedidoTempoEquipeB_Click")
                         Clicar(f, "BtnExcluirTempo2_Click")
                     End Sub)
        Assert.Equal(MGlobal.__Parametros.CodEquipeA, New csPedidotempo().GetDetail("").Single().CODTIME)
        Assert.Equal({"1", "0"}, {Texto(f, "btnQtdPedidoTempoCasa"), Texto(f, "btnQtdPedidoTempoVisitante")})
        Assert.False(f.Controls.Find("pnlCronometro", True)(0).Visible)
        Assert.True(f.Controls.Find("btnPontoCasa", True)(0).Enabled)
        f.Close()
    End Sub

    ''' <summary>
    ''' A disqualified player who is not replaced loses the set: a single 48 point row for A carries
    ''' a 25-0 score, and A's set count becomes 1.
    ''' </summary>
    <Fact>
    Public Sub DesqualificadoSemSubstitutoPerdeOSet()
        Dim f = Abrir()
        ' The visitor's shirt 2 is disqualified and not replaced (the question is closed, not answered Yes).
        Campo(f, "iCodAtletaSelecionado", Atleta(MGlobal.__Parametros.CodEquipeB, 2))
        Assert.Contains(ComMensagens(Sub() Clicar(f, "btnFaltaDVisitante_Click")), Function(s) s.Contains("desqualificado"))
        Dim oPonto = Acoes(48).Single()
        Assert.Equal({MGlobal.__Parametros.CodEquipeA, 25, 0}, {oPonto.CODTIME, oPonto.QTDPLACAREQUIPEA, oPonto.QTDPLACAREQUIPEB})
        Assert.Equal("1", Texto(f, "btnPlacarSetA"))
        f.Close()
    End Sub

    ''' <summary>
    ''' The official gets function 21 here. Given a reason and that login, frmFinalizar closes
    ''' itself without messages, writes the reason, the validating user and the end date to the
    ''' game, and disables point entry.
    ''' </summary>
    <Fact>
    Public Sub FinalizarSemVencedorPorOficial()
        Dim f = Abrir()
        Oficial(21)
        ' Stopped at the start of set 2, before its first action.
        Call New csEtapa With {.NUMETAPA = 2, .CODJOGO = MGlobal.__Parametros.CodJogo, .CODTIMEESQUERDA = MGlobal.__Parametros.CodEquipeB, .CODTIMEDIREITA = MGlobal.__Parametros.CodEquipeA, .Status = MConfig.enumDBStatus.Add}.Submit()
        Campo(f, "iNumEtapa", 2)
        Dim d As New frmFinalizar(MGlobal.__Parametros.CodJogo, f)
        d.Show()
        Preencher(d, "txtMotivo", "Chuva") : Preencher(d, "txtLogin", "juiz") : Preencher(d, "txtSenha", "123")
        Assert.Empty(ComMensagens(Sub() Privado(d, "btnSalvar_Click", Nothing, EventArgs.Empty)))
        Assert.True(d.IsDisposed)
        Dim oJogo As New csJogo
        oJogo.GetDetail(MGlobal.__Parametros.CodJogo)
        Assert.Equal({"Chuva", "1"}, {oJogo.DSCOBSERVACAO, CStr(oJogo.CODUSUARIOVALIDACAOOFICIAL)})
        Assert.NotEqual(Date.MinValue, oJogo.DATTERMINO)
        Assert.False(f.Controls.Find("btnPontoCasa", True)(0).Enabled)
        f.Close()
    End Sub

    <Fact>
    Public Sub FimDoSetIniciaOProximoEJogoTerminaEmTresAUm()
        Dim f = Abrir()
        Dim iA = MGlobal.__Parametros.CodEquipeA, iB = MGlobal.__Parametros.CodEquipeB
        ' Point actions (48) seeded for a set, as the screen reads them back.
        Dim Pontos = Sub(iSet As Integer, iTime As Integer, n As Integer)
                         For i As Integer = 1 To n
                             Call New csAcaojogo With {.CODJOGO = MGlobal.__Parametros.CodJogo, .NUMETAPA = iSet, .CODTIME = iTime, .CODFUNDAMENTO = 48, .Status = MConfig.enumDBStatus.Add}.Submit()
                         Next
                         Chamar(f, "carregaPontos", iA)
                         Chamar(f, "carregaPontos", iB)
                     End Sub
        ' 25-20 gives set 1 to A, so btnPeriodoAtual_Click closes that set and opens frmInicioSet
        ' for set 2.
        Pontos(1, iA, 25) : Pontos(1, iB, 20)
        ' Set 2: the teams change sides and the next set's starters are saved in frmInicioSet.
        Dim lMsg = ComMensagens(Sub() Clicar(f, "btnPeriodoAtual_Click"), Sub(d)
                                                                              For n As Integer = 1 To 6
                                                                                  ' B's shirts 1-6 go in with the last argument True
                                                                                  ' and end up in the A slots of set 2, on the left
                                                                                  ' and serving; A's shirts go in with False.
                                                                                  Privado(d, "AdicionaAtleta", Atleta(iB, n), False, True)
                                                                                  Privado(d, "AdicionaAtleta", Atleta(iA, n), False, False)
                                                                              Next
                                                                              Privado(d, "SalvaTitulares")
                                                                              ' carregarJogo is called inside the dialog step,
                                                                              ' before ComMensagens returns and the asserts read
                                                                              ' the screen.
                                                                              f.carregarJogo()
                                                                          End Sub)
        Assert.Contains(lMsg, Function(s) s.Contains("TIME 1 foi o vencedor"))
        ' The set buttons follow the sides, not the teams: with B now on the left, btnPlacarSetA
        ' shows B's 0 sets and btnPlacarSetB shows A's 1.
        Assert.Equal({"Set 2", "0", "1", "0", "0"}, {Texto(f, "btnPeriodoAtual"), Texto(f, "btnPlacarSetA"), Texto(f, "btnPlacarSetB"), Texto(f, "btnPontosEquipeA"), Texto(f, "btnPontosEquipeB")})
        Dim lSets = New csEtapa().GetDetail("").OrderBy(Function(ET) ET.NUMETAPA).ToList()
        Assert.Equal({iB, iB, Atleta(iB, 1)}, {lSets(1).CODTIMEESQUERDA, lSets(1).CODTIMESAQUE, lSets(1).CODATLETA1A})
        Assert.NotEqual(Date.MinValue, lSets(0).DATFIM)

        ' Set 2 to the visitor, set 3 to the home team; in set 4 (home team on the right) leading 24-10 is no win yet.
        Pontos(2, iB, 25) : Pontos(2, iA, 10)
        For n As Integer = 3 To 4
            ' Set 3 has A on the left and set 4 has A on the right; A serves in both.
            Call New csEtapa With {.NUMETAPA = n, .CODJOGO = MGlobal.__Parametros.CodJogo, .CODTIMESAQUE = iA, .CODTIMEESQUERDA = If(n = 3, iA, iB), .CODTIMEDIREITA = If(n = 3, iB, iA), .Status = MConfig.enumDBStatus.Add}.Submit()
        Next
        Campo(f, "iNumEtapa", 3) : Pontos(3, iA, 25)
        Campo(f, "iNumEtapa", 4) : Pontos(4, iA, 24) : Pontos(4, iB, 10)
        ' btnIniciarJogo is given the caption Finalizar Jogo before the finish handler is called.
        f.Controls.Find("btnIniciarJogo", True)(0).Text = "Finalizar Jogo"
        ' At 24-10, set 4 has no winner yet, so finishing is refused and the end date stays unset.
        Assert.Contains(ComMensagens(Sub() Clicar(f, "btnFinalizarJogo_Click")), Function(s) s.Contains("Ainda não há um vencedor"))
        Dim oJogo As New csJogo
        oJogo.GetDetail(MGlobal.__Parametros.CodJogo)
        Assert.Equal(Date.MinValue, oJogo.DATTERMINO)

        ' The 25th point wins set 4. Sets 1, 3 and 4 go to A and set 2 to B, so the match ends
        ' 3-1; the game row stores the result per team, while the buttons show 1 and 3 because B
        ' is on the left.
        Pontos(4, iA, 1)
        Assert.Contains(ComMensagens(Sub() Clicar(f, "btnPeriodoAtual_Click")), Function(s) s.Contains("TIME 1 venceu a partida"))
        oJogo.GetDetail(MGlobal.__Parametros.CodJogo)
        Assert.NotEqual(Date.MinValue, oJogo.DATTERMINO)
        Assert.Equal({3, 1}, {oJogo.QTDPLACAREQUIPEA, oJogo.QTDPLACAREQUIPEB})
        Assert.Equal({"1", "3"}, {Texto(f, "btnPlacarSetA"), Texto(f, "btnPlacarSetB")})
        Assert.False(f.Controls.Find("btnPontoCasa", True)(0).Enabled)
        Assert.False(f.Controls.Find("btnIniciarJogo", True)(0).Enabled)
        f.Close()
    End Sub

    ''' <summary>
    ''' The validation dialog is captured without being filled and is closed by ComMensagens; it
    ''' must end up disposed, so nothing of it is kept.
    ''' </summary>
    <Fact>
    Public Sub ValidacaoDaPreSumulaEDescartadaAoFechar()
        Abrir().Close()
        Dim oLista As New frmListarJogos, d As Form = Nothing
        oLista.Show()
        ComMensagens(Sub() Privado(oLista, "btnValidarPreSumulaA_Click", Nothing, EventArgs.Empty), Sub(x) d = x)
        Assert.True(d.IsDisposed)
        oLista.Close()
    End Sub

    ''' <summary>
    ''' Closing a validation dialog owned by an MDI main window, whose active child is not the game
    ''' list, must show no message.
    ''' </summary>
    <Fact>
    Public Sub ValidacaoDonaDaJanelaPrincipalAtualizaAListaDeJogos()
        Abrir().Close()
        ' Mono's ShowDialog makes the main window the owner; its active child is a pre-súmula window.
        Dim oPrincipal As New Form With {.IsMdiContainer = True}
        oPrincipal.Show()
        Call New frmListarJogos With {.MdiParent = oPrincipal}.Show()
        Call New Form With {.MdiParent = oPrincipal}.Show()
        Dim d As New frmValidarPreSumulaVolei(MGlobal.__Parametros.CodEquipeA) With {.Owner = oPrincipal}
        d.Show()
        Assert.Empty(ComMensagens(Sub() d.Close()))
        oPrincipal.Close()
    End Sub

    ''' <summary>
    ''' A's side-out point is undone, so the serve goes back to B. A's next point must rotate A once
    ''' from the positions before the undone point, and must be recorded with B's shirt 1 as server.
    ''' </summary>
    <Fact>
    Public Sub DesfazerSideOutDevolveOSaqueAoAdversario()
        Dim f = Abrir()
        Clicar(f, "btnPontoVisitante_Click")
        Dim aAntes = Posicoes(f, "C")
        Clicar(f, "btnPontoCasa_Click")
        Chamar(f, "MontaDesfazerAcao")
        ' The visitor serves again: the home team's next point rotates it, served by the visitor.
        Clicar(f, "btnPontoCasa_Click")
        Assert.Equal(aAntes.Skip(1).Concat(aAntes.Take(1)), Posicoes(f, "C"))
        Assert.Equal(Atleta(MGlobal.__Parametros.CodEquipeB, 1), Acoes(48).Last().CODATLETASAQUE)
        f.Close()
    End Sub

    ''' <summary>
    ''' A libero replacing back-row shirt 6 does not count as a substitution. In set 2, with B on
    ''' the left, B's substitution is counted on btnSubstituicoesCasa, the left button.
    ''' </summary>
    <Fact>
    Public Sub SubstituicoesContadasPorSetELadoSemAsDoLibero()
        Dim f = Abrir()
        Dim iA = MGlobal.__Parametros.CodEquipeA, iB = MGlobal.__Parametros.CodEquipeB
        ' The visitor's libero replaces shirt 6 (back row): no substitution.
        Campo(f, "iCodAtletaSelecionado", Atleta(iB, 6)) : Campo(f, "iCodReservaSelecionado", Atleta(iB, 14))
        Chamar(f, "Substituicao", iB, False)
        Assert.EndsWith(": 0", Texto(f, "btnSubstituicoesVisitante"))
        ' Set 2 with the visitor on the left: its substitution counts on the left.
        Call New csEtapa With {.NUMETAPA = 2, .CODJOGO = MGlobal.__Parametros.CodJogo, .CODTIMEESQUERDA = iB, .CODTIMEDIREITA = iA, .Status = MConfig.enumDBStatus.Add}.Submit()
        Campo(f, "iNumEtapa", 2)
        Campo(f, "iCodAtletaSelecionado", Atleta(iB, 2)) : Campo(f, "iCodReservaSelecionado", Atleta(iB, 7))
        Chamar(f, "Substituicao", iB, False)
        Assert.EndsWith(": 1", Texto(f, "btnSubstituicoesCasa"))
        Assert.EndsWith(": 0", Texto(f, "btnSubstituicoesVisitante"))
        f.Close()
    End Sub

    ''' <summary>
    ''' After the libero has come in for 6 and gone out for it, replacing 6 by 7 is an ordinary
    ''' substitution: no message, and a count of 1.
    ''' </summary>
    <Fact>
    Public Sub SubstituicaoDepoisDaIdaEVoltaDoLibero()
        Dim f = Abrir()
        Dim iB = MGlobal.__Parametros.CodEquipeB
        ' The libero replaces shirt 6 and leaves for it; then 6 may still go out for 7.
        Campo(f, "iCodAtletaSelecionado", Atleta(iB, 6)) : Campo(f, "iCodReservaSelecionado", Atleta(iB, 14))
        Chamar(f, "Substituicao", iB, False)
        Campo(f, "iCodAtletaSelecionado", Atleta(iB, 14)) : Campo(f, "iCodReservaSelecionado", Atleta(iB, 6))
        Chamar(f, "Substituicao", iB, False)
        Campo(f, "iCodAtletaSelecionado", Atleta(iB, 6)) : Campo(f, "iCodReservaSelecionado", Atleta(iB, 7))
        Assert.Empty(ComMensagens(Sub() Chamar(f, "Substituicao", iB, False)))
        Assert.EndsWith(": 1", Texto(f, "btnSubstituicoesVisitante"))
        f.Close()
    End Sub

    ''' <summary>
    ''' After A's one substitution, picking B's shirt 2 and then the first row of B's bench grid
    ''' must still offer the swap for shirt 7.
    ''' </summary>
    <Fact>
    Public Sub SubstituicaoDoLadoDireitoOferecidaDepoisDeOutra()
        Dim f = Abrir()
        Campo(f, "iCodAtletaSelecionado", Atleta(MGlobal.__Parametros.CodEquipeA, 2))
        Campo(f, "iCodReservaSelecionado", Atleta(MGlobal.__Parametros.CodEquipeA, 7))
        Chamar(f, "Substituicao", MGlobal.__Parametros.CodEquipeA, False)
        ' The visitor's shirt 2 is picked on court, then its first reserve (shirt 7) in the grid.
        Campo(f, "iCodAtletaSelecionado", Atleta(MGlobal.__Parametros.CodEquipeB, 2))
        Dim lMsg = ComMensagens(Sub() Selecionar(CType(f.Controls.Find("dgvTitularVisitante", True)(0), DataGridView), 0))
        Assert.Contains(lMsg, Function(s) s.Contains("Deseja substituir o atleta nº 2 pelo atleta nº 7"))
        f.Close()
    End Sub

    ''' <summary>
    ''' In set 2 B is on the left, so btnRetardoCasa acts for B and btnRetardoVisitante for A. After
    ''' the two B delays and the one A delay from set 1, the new 54 rows are B then A, and the 51
    ''' rows give set 1's point to A and set 2's point to B.
    ''' </summary>
    <Fact>
    Public Sub RetardoComPontoPassaOSaqueDoLadoCerto()
        Dim f = Abrir()
        Dim iA = MGlobal.__Parametros.CodEquipeA, iB = MGlobal.__Parametros.CodEquipeB
        Clicar(f, "btnPontoVisitante_Click")
        Dim aCasa = Posicoes(f, "C"), aVisitante = Posicoes(f, "V")
        ' The visitor's second delay: point and serve to the home team, which rotates.
        Clicar(f, "btnRetardoVisitante_Click") : Clicar(f, "btnRetardoVisitante_Click")
        Assert.Equal(aCasa.Skip(1).Concat(aCasa.Take(1)), Posicoes(f, "C"))
        ' A first delay (warning) moves nobody.
        Clicar(f, "btnRetardoCasa_Click")
        Assert.Equal(aVisitante, Posicoes(f, "V"))
        ' Set 2, visitor on the left: its third delay gives no point, the home team's second one is a point for the visitor.
        Call New csEtapa With {.NUMETAPA = 2, .CODJOGO = MGlobal.__Parametros.CodJogo, .CODTIMEESQUERDA = iB, .CODTIMEDIREITA = iA, .Status = MConfig.enumDBStatus.Add}.Submit()
        Campo(f, "iNumEtapa", 2)
        Clicar(f, "btnRetardoCasa_Click") : Clicar(f, "btnRetardoVisitante_Click")
        Assert.Equal({iB, iA}, Acoes(54).Skip(3).Select(Function(AJ) AJ.CODTIME))
        Assert.Equal({iA, iB}, Acoes(51).Select(Function(AJ) AJ.CODTIME))
        f.Close()
    End Sub

    ''' <summary>
    ''' Two improper requests by A: the súmula's set 1 row must give A 0 points and B 1.
    ''' </summary>
    <Fact>
    Public Sub SumulaDaSolicitacaoIndevidaPontoDoAdversario()
        Dim f = Abrir()
        ComMensagens(Sub()
                         Clicar(f, "btnSIcasa_Click")
                         Clicar(f, "btnSIcasa_Click")
                     End Sub)
        Dim oSet = MRelatoriosBasquete.montaResultadosSets().Rows(0)
        Assert.Equal({0, 1}, {CInt(oSet("PontosA")), CInt(oSet("PontosB"))})
        f.Close()
    End Sub

    ''' <summary>
    ''' The set 1 súmula row lists A's starters, with 7 as substitute for the starter in slot 2; set
    ''' 2 starts with shirt 2 and has no substitute yet.
    ''' </summary>
    <Fact>
    Public Sub SumulaTrazAsSubstituicoesDoSet()
        Dim f = Abrir()
        Campo(f, "iCodAtletaSelecionado", Atleta(MGlobal.__Parametros.CodEquipeA, 2))
        Campo(f, "iCodReservaSelecionado", Atleta(MGlobal.__Parametros.CodEquipeA, 7))
        Chamar(f, "Substituicao", MGlobal.__Parametros.CodEquipeA, False)
        Dim oSubs = MRelatoriosBasquete.montaSubsSets("A", "1").Rows(0)
        Assert.Equal({"1", "2", "7"}, {CStr(oSubs("Iniciante1")), CStr(oSubs("Iniciante2")), CStr(oSubs("Substituto2"))})
        ' Set 2, shirt 2 starting again: no substitution in this set yet.
        Call New csEtapa With {.NUMETAPA = 2, .CODJOGO = MGlobal.__Parametros.CodJogo, .CODTIMEESQUERDA = MGlobal.__Parametros.CodEquipeA, .CODTIMEDIREITA = MGlobal.__Parametros.CodEquipeB,
            .CODATLETA2A = Atleta(MGlobal.__Parametros.CodEquipeA, 2), .Status = MConfig.enumDBStatus.Add}.Submit()
        oSubs = MRelatoriosBasquete.montaSubsSets("A", "2").Rows(0)
        Assert.Equal({"2", ""}, {CStr(oSubs("Iniciante2")), oSubs("Substituto2").ToString()})
        f.Close()
    End Sub

    ''' <summary>As on the screen: the court picture box showing <paramref name="iQuadra"/> on one side, then the bench row of
    ''' <paramref name="iBanco"/>; the question is answered Yes. Returns the messages shown.</summary>
    Private Shared Function Substituir(ByVal f As frmInputVlb, ByVal sLado As String, ByVal iQuadra As Integer, ByVal iBanco As Integer) As List(Of String)
        ' Position of shirt iQuadra on that side, counting from 1; a shirt that is not shown gives
        ' 0.
        Dim iPosicao = Posicoes(f, sLado).IndexOf(CStr(iQuadra)) + 1
        Clicar(f, "pb" & iPosicao & sLado & "_Click")
        Dim dgv = CType(f.Controls.Find(If(sLado = "C", "dgvTitularCasa", "dgvTitularVisitante"), True)(0), DataGridView)
        Dim iTime = If(sLado = "C", MGlobal.__Parametros.CodEquipeA, MGlobal.__Parametros.CodEquipeB)
        Return ComMensagens(Sub()
                                ' The bench row is found by the athlete key in its first cell.
                                ' Pumping for about 500 ms afterwards gives the 200 ms timer time
                                ' to answer the question the selection raises.
                                Selecionar(dgv, dgv.Rows.Cast(Of DataGridViewRow)().First(Function(r) CInt(r.Cells(0).Value) = Atleta(iTime, iBanco)).Index)
                                For i As Integer = 1 To 5
                                    Threading.Thread.Sleep(100) : Application.DoEvents()
                                Next
                            End Sub, bSim:=True)
    End Function

    ''' <summary>
    ''' After A's shirt 3 leaves, B's shirt 3 must still be allowed out for 13, because the check is
    ''' made per team.
    ''' </summary>
    <Fact>
    Public Sub SubstituicaoNaoOlhaACamisaDoOutroTime()
        Dim f = Abrir()
        Substituir(f, "C", 3, 7)
        ' The home team's shirt 3 went out: the visitor's shirt 3 may still go out.
        Assert.DoesNotContain(Substituir(f, "V", 3, 13), Function(s) s.Contains("só é possível"))
        Assert.Equal(Atleta(MGlobal.__Parametros.CodEquipeB, 13), New csSubstituicao().GetDetail("").Last().CODATLETAENTRADA)
        Assert.Contains("13", Posicoes(f, "V"))
        Assert.EndsWith(": 1", Texto(f, "btnSubstituicoesVisitante"))
        f.Close()
    End Sub

    <Fact>
    Public Sub LiberoSaiSoPeloAtletaQueSubstituiuESumulaDoJogo()
        Dim f = Abrir()
        Dim iB = MGlobal.__Parametros.CodEquipeB
        Substituir(f, "C", 2, 7)
        Clicar(f, "btnPontoCasa_Click")
        ' The visitor's libero replaces shirt 5 (back row), then may leave for shirt 5 alone.
        Substituir(f, "V", 5, 14)
        Assert.Contains("14", Posicoes(f, "V"))
        ' While the libero replaces 5, only shirt 5 may come back for it: 7 is refused, 5 restores
        ' the 1-6 line-up, and no substitution is counted.
        Assert.Contains(Substituir(f, "V", 14, 7), Function(s) s.Contains("só é possível a entrada do atleta nº 5"))
        Assert.Empty(Substituir(f, "V", 14, 5).Where(Function(s) s.Contains("só é possível")))
        Assert.Equal({"1", "2", "3", "4", "5", "6"}, Posicoes(f, "V"))
        Assert.EndsWith(": 0", Texto(f, "btnSubstituicoesVisitante"))
        Clicar(f, "btnRetardoVisitante_Click") : Clicar(f, "btnRetardoVisitante_Click")

        ' The súmula: the team's players of the game (captain marked), no libero replacement among the substitutions,
        ' the delay's penalty on the sanctioned team.
        Dim lAtletas = CType(MRelatoriosBasquete.montaAtletasVolei("B", False), Data.DataTable).Rows.Cast(Of Data.DataRow)().Where(Function(r) CStr(r("NrCamisa")) <> "").ToList()
        Assert.Equal(Enumerable.Range(1, 12).Select(Function(i) CStr(i)), lAtletas.Select(Function(r) CStr(r("NrCamisa"))))
        Assert.False(IsDBNull(lAtletas(0)("imgCapitao")))
        Assert.Equal("", MRelatoriosBasquete.montaSubsSets("B", "1").Rows(0)("Substituto5").ToString())
        Dim oSet = MRelatoriosBasquete.montaResultadosSets().Rows(0)
        Assert.Equal({1, 0}, {CInt(oSet("SubsA")), CInt(oSet("SubsB"))})
        ' The two delays give exactly one sanction row, on team B.
        Dim oSancao = MRelatoriosBasquete.montarSancoes().Rows.Cast(Of Data.DataRow)().Single()
        Assert.Equal({"B", "T"}, {CStr(oSancao("SglTime")), CStr(oSancao("IndP"))})
        f.Close()
    End Sub

    ''' <summary>
    ''' Picking a reserve and then the coach leaves the coach selected, so the expulsion is one 50
    ''' row for the coach, and no player or coach is marked disqualified.
    ''' </summary>
    <Fact>
    Public Sub TecnicoEscolhidoDepoisDeUmReservaEExcluidoDoSet()
        Dim f = Abrir()
        Dim iA = MGlobal.__Parametros.CodEquipeA
        Dim oProf As New csProfissionalfiliado With {.NOMPROFISSIONALFILIADO = "Técnico", .CODFILIADO = New csTime().GetDetail("").First(Function(TI) TI.PKCODTIME = iA).CODFILIADO, .Status = MConfig.enumDBStatus.Add}
        oProf.Submit()
        Call New csEscalacaoprofissional With {.CODJOGO = MGlobal.__Parametros.CodJogo, .CODPROFISSIONALFILIADO = oProf.PKCODPROFISSIONALFILIADO, .CODTIME = iA, .Status = MConfig.enumDBStatus.Add}.Submit()
        Chamar(f, "carregaProfissional", iA)
        ' As clicked: the home team's first reserve, then its coach; then the expulsion.
        Selecionar(CType(f.Controls.Find("dgvTitularCasa", True)(0), DataGridView), 0)
        Selecionar(CType(f.Controls.Find("dgvComissaoCasa", True)(0), DataGridView), 0)
        ComMensagens(Sub() Clicar(f, "btnFaltaECasa_Click"))
        Assert.Equal(oProf.PKCODPROFISSIONALFILIADO, Acoes(50).Single().CODPROFISSIONALFILIADO)
        ' Expelled for the set only: no player's line-up row is marked, nor the coach disqualified.
        Assert.DoesNotContain(New csEscalacaojogo().GetDetail(""), Function(EJ) EJ.INDDESQUALIFICADOSET)
        Assert.False(New csEscalacaoprofissional().GetDetail("").Single().INDDESQUALIFICADO)
        f.Close()
    End Sub

    ''' <summary>
    ''' Sets 2-5 are copies of set 1's row: GetDetail loads it, and the Add status makes Submit
    ''' insert it again under the new number.
    ''' </summary>
    <Fact>
    Public Sub SetDecisivoTrocaDeLadoUmaVezAosOitoPontos()
        Dim f = Abrir()
        Dim iA = MGlobal.__Parametros.CodEquipeA, iB = MGlobal.__Parametros.CodEquipeB
        ' Sets 2 to 5 with set 1's sides and line-ups; in set 5, the deciding one, the home team has 7 points.
        For n As Integer = 2 To 5
            Dim oSet As New csEtapa
            oSet.GetDetail(New csEtapa().GetDetail("").First().PKCODETAPA)
            oSet.NUMETAPA = n : oSet.Status = MConfig.enumDBStatus.Add : oSet.Submit()
        Next
        Campo(f, "iNumEtapa", 5)
        For i As Integer = 1 To 7
            Call New csAcaojogo With {.CODJOGO = MGlobal.__Parametros.CodJogo, .NUMETAPA = 5, .CODTIME = iA, .CODFUNDAMENTO = 48, .Status = MConfig.enumDBStatus.Add}.Submit()
        Next
        Chamar(f, "carregaPontos", iA)
        ' Its 8th point changes sides; the other team's point at 8-1 (now on the left) changes nothing.
        Dim lMsg = ComMensagens(Sub()
                                    Clicar(f, "btnPontoCasa_Click")
                                    Clicar(f, "btnPontoCasa_Click")
                                End Sub)
        Assert.Single(lMsg.Where(Function(s) s.Contains("Troca de lado")))
        Assert.Single(Acoes(63))
        Assert.Equal(iB, New csEtapa().GetDetail("").Single(Function(ET) ET.NUMETAPA = 5).CODTIMEESQUERDA)
        ' The buttons follow the sides, so A's 8 now shows on btnPontosEquipeB.
        Assert.Equal({"1", "8"}, {Texto(f, "btnPontosEquipeA"), Texto(f, "btnPontosEquipeB")})
        f.Close()
    End Sub

    <Fact>
    Public Sub SumulaTrazOsLiberos()
        ' With True, montaAtletasVolei lists the liberos, so B's first row is shirt 14.
        Abrir().Close()
        Assert.Equal("14", CStr(MRelatoriosBasquete.montaAtletasVolei("B", True).Rows(0)("NrCamisa")))
    End Sub

    <Fact>
    Public Sub SemSubstitutoDisponivelAvisaUmaVez()
        Dim f = Abrir()
        ' Every eligible player of B is out for the set: the libero redesignation warns once and closes.
        GameDb.Executar("UPDATE ESCALACAO_JOGO SET IND_DESQUALIFICADO_SET = 1 WHERE COD_TIME = @p0 AND IND_LIBERO = 0", MGlobal.__Parametros.CodEquipeB)
        Dim lMsg = ComMensagens(Sub() Clicar(f, "btnRedLiberoVisitante_Click"))
        Assert.Single(lMsg, Function(s) s.Contains("Não há substitutos"))
        ' Every reserve of A is disqualified: the substitution warns once and closes.
        Dim iTime = MGlobal.__Parametros.CodEquipeA
        GameDb.Executar("update ESCALACAO_JOGO set IND_DESQUALIFICADO = 1 where COD_TIME = @p0 and NUM_CAMISA between 7 and 13", iTime)
        lMsg = ComMensagens(Sub()
                                ' frmSubstituicao is opened directly as a dialog for A's shirt 2,
                                ' and ComMensagens collects its warning.
                                Using s As New frmSubstituicao(1, 0, 0, Atleta(iTime, 2))
                                    s.ShowDialog()
                                End Using
                            End Sub)
        Assert.Single(lMsg, Function(s) s.Contains("Não há substitutos disponíveis."))
        f.Close()
    End Sub

    <Fact>
    Public Sub DesqualificadoSemReservaDisponivelPerdeOSet()
        Dim f = Abrir()
        Dim iB = MGlobal.__Parametros.CodEquipeB
        ' The visitor's shirt 2 is disqualified; substitution is wanted but no reserve can come in.
        GameDb.Executar("update ESCALACAO_JOGO set IND_DESQUALIFICADO = 1 where COD_TIME = @p0 and NUM_CAMISA > 6", iB)
        Campo(f, "iCodAtletaSelecionado", Atleta(iB, 2))
        ' Answering Yes finds no reserve, so the set is lost 25-0, just as when no substitute is
        ' wanted.
        Dim lMsg = ComMensagens(Sub() Clicar(f, "btnFaltaDVisitante_Click"), bSim:=True)
        Assert.Contains(lMsg, Function(s) s.Contains("Não há substitutos"))
        Dim oPonto = Acoes(48).Single()
        Assert.Equal({MGlobal.__Parametros.CodEquipeA, 25, 0}, {oPonto.CODTIME, oPonto.QTDPLACAREQUIPEA, oPonto.QTDPLACAREQUIPEB})
        ' The break between sets is counting down: closing the screen stops it.
        f.Close()
        Assert.False(CType(GetType(frmInputVlb).GetField("TimerJogo", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(f), Timers.Timer).Enabled)
    End Sub

    ''' <summary>Records the names of the images the program asks for.</summary>
    Private Class Recursos
        Inherits Resources.ResourceManager
        Public ReadOnly lNomes As New List(Of String)
        Public Sub New()
            ' Reads the same CalroLix.Resources resources that the generated My.Resources class
            ' uses.
            MyBase.New("CalroLix.Resources", GetType(frmInputVlb).Assembly)
        End Sub
        ''' <summary>
        ''' Passes each request on to the base manager, so images still load while lNomes records
        ''' the requested names in order.
        ''' </summary>
        Public Overrides Function GetObject(ByVal name As String, ByVal culture As Globalization.CultureInfo) As Object
            lNomes.Add(name)
            Return MyBase.GetObject(name, culture)
        End Function
    End Class

    <Fact>
    Public Sub DesfazerSubstituicaoDoTimeCertoDoMesmoClube()
        Dim f = Abrir()
        Dim iB = MGlobal.__Parametros.CodEquipeB
        ' Both teams belong to the home team's club: the visitor's undone substitution is the visitor's.
        Dim iClube = CInt(GameDb.Executar("select COD_FILIADO from TIME where COD_TIME = @p0", MGlobal.__Parametros.CodEquipeA))
        GameDb.Executar("update TIME set COD_FILIADO = @p0", iClube)
        GameDb.Executar("update ATLETA set COD_FILIADO = @p0", iClube)
        Dim aAntes = Posicoes(f, "V")
        Campo(f, "iCodAtletaSelecionado", Atleta(iB, 2)) : Campo(f, "iCodReservaSelecionado", Atleta(iB, 7))
        Chamar(f, "Substituicao", iB, False)
        Chamar(f, "DesfazerSubstituicao", New csSubstituicao().GetDetail("").Single().PKCODSUBSTITUICAO)
        Assert.Equal(aAntes, Posicoes(f, "V"))
        Assert.True(New csEscalacaojogo().GetDetail("").Single(Function(EJ) EJ.CODATLETA = Atleta(iB, 2)).INDTITULAR)
        f.Close()
    End Sub

    <Fact>
    Public Sub LiberoEmQuadraComACorDeLibero()
        Dim f = Abrir()
        ' The generated My.Resources class caches its ResourceManager in the static resourceMan
        ' field. Replacing it sends every image lookup through Recursos, and resetting it to
        ' Nothing in Finally lets the next access create the usual manager.
        Dim oCampo = GetType(frmInputVlb).Assembly.GetType("CalroLix.My.Resources.Resources").GetField("resourceMan", BindingFlags.Static Or BindingFlags.NonPublic)
        Dim oRec As New Recursos
        oCampo.SetValue(Nothing, oRec)
        Try
            ' The visitor's libero (shirt 14) wears the visitor's libero colour.
            Chamar(f, "DefineBordaLibero", New PictureBox, MGlobal.__Parametros.CodEquipeB, 14)
        Finally
            oCampo.SetValue(Nothing, Nothing)
        End Try
        ' Only one image is requested, named after the fourth constructor colour.
        Assert.Equal({"Vermelho"}, oRec.lNomes)
        f.Close()
    End Sub
End Class
