''' <summary>
''' classe para controlar as informacoes carregadas dentro do software
''' </summary>
Public Class csParametros
   ''' <summary>
   ''' String fields start as Nothing, not empty, and no setter here trims, checks or defaults them.
   ''' </summary>
   Private M_NomUsuario As String              'nome do usuario corrente
   Private M_NomAcesso As String               'nome de acesso do usuario ao sistema
   ''' <summary>
   ''' Integer codes start at 0 until assigned, and no setter rejects 0 or negative values.
   ''' </summary>
   Private M_CodUsuario As Integer             'codigo do usuario corrente
   Private M_CodFiliado As Integer             'codigo do filiado
   ''' <summary>
   ''' Every property is a plain field wrapper, so a value holds until it is overwritten.
   ''' </summary>
   Private M_IndAdministrador As Boolean       'indica se o usuario e administrador
   ''' <summary>
   ''' This flag and UsaInternet are separate fields, and setting one never changes the other.
   ''' </summary>
   Private M_IndInternet As Boolean            'indica que exitste conexao com internet
   Private M_CodFederacao As Integer           'codigo de federacao selecionada pelo usuario corrente
   Private M_NomFederacao As String            'nome da federacao corrente
   Private M_CodOficial As Integer             'codigo do oficial que esta preenchendo a sumula
   Private M_CodJogo As Integer                'codigo do jogo corrente
   Private M_CodModalidade As Integer          'codigo de modalidade corrente
   ''' <summary>
   ''' Nothing here stops CodEquipeA and CodEquipeB from holding the same code.
   ''' </summary>
   Private M_CodEquipeA As Integer             'codigo da equipe mandante 
   Private M_CodEquipeB As Integer             'codigo da equipe visitante
   Private M_DscDiretorioBanco As String       'diretorio de onde foi aberto o banco de dados da sumula
   ''' <summary>
   ''' The explicit False only restates the Boolean default; the other flags also start False.
   ''' </summary>
   Private M_SumulaValidada As Boolean = False 'indica se a sumula foi validada no banco
   Private M_UsaInternet As Boolean = False    'indica se existe conexao com a internet ?
   ''' <summary>
   ''' Period and overtime lengths are set separately, so changing one leaves the other as it was,
   ''' and neither is checked to be positive.
   ''' </summary>
   Private M_iTempoPeriodo As Integer          'controla o tempo de duracao de um periodo
   Private M_iTempoProrrogacao As Integer      'controla o tempo de duracao de prorrogacao (as vezes e diferente do tempo do periodo)
   Private M_NomVersao As String
   Private M_CodConfederacao As Integer        'armazena o codigo da confederacao que esta sendo usado, para controle de sequencia de numero de pontuacao
   ''' <summary>
   ''' This stays Nothing until assigned, and it is not kept in step with NomVersao, so each one is
   ''' set on its own.
   ''' </summary>
   Private M_vVersao As Version

   Public Property vVersao() As Version
      Get
         Return Me.M_vVersao
      End Get
      Set(ByVal Value As Version)
         Me.M_vVersao = Value
      End Set
   End Property
   Public Property NomVersao() As String
      Get
         Return Me.M_NomVersao
      End Get
      Set(ByVal Value As String)
         Me.M_NomVersao = Value
      End Set
   End Property
   Public Property NomUsuario() As String
      Get
         Return Me.M_NomUsuario
      End Get
      Set(ByVal Value As String)
         Me.M_NomUsuario = Value
      End Set
   End Property
   Public Property NomAcesso() As String
      Get
         Return Me.M_NomAcesso
      End Get
      Set(ByVal Value As String)
         Me.M_NomAcesso = Value
      End Set
   End Property
   Public Property CodModalidade() As Integer
      Get
         Return Me.M_CodModalidade
      End Get
      Set(ByVal Value As Integer)
         Me.M_CodModalidade = Value
      End Set
   End Property
   Public Property CodUsuario() As Integer
      Get
         Return Me.M_CodUsuario
      End Get
      Set(ByVal Value As Integer)
         Me.M_CodUsuario = Value
      End Set
   End Property
   Public Property CodFiliado() As Integer
      Get
         Return Me.M_CodFiliado
      End Get
      Set(ByVal Value As Integer)
         Me.M_CodFiliado = Value
      End Set
   End Property
   Public Property IndAdministrador() As Boolean
      Get
         Return Me.M_IndAdministrador
      End Get
      Set(ByVal Value As Boolean)
         Me.M_IndAdministrador = Value
      End Set
   End Property
   Public Property IndInternet() As Boolean
      Get
         Return Me.M_IndInternet
      End Get
      Set(ByVal Value As Boolean)
         Me.M_IndInternet = Value
      End Set
   End Property
   Public Property CodFederacao() As Integer
      Get
         Return Me.M_CodFederacao
      End Get
      Set(ByVal Value As Integer)
         Me.M_CodFederacao = Value
      End Set
   End Property
   Public Property NomFederacao() As String
      Get
         Return Me.M_NomFederacao
      End Get
      Set(ByVal Value As String)
         Me.M_NomFederacao = Value
      End Set
   End Property
   Public Property CodOficial() As Integer
      Get
         Return Me.M_CodOficial
      End Get
      Set(ByVal Value As Integer)
         Me.M_CodOficial = Value
      End Set
   End Property
   Public Property CodJogo() As Integer
      Get
         Return Me.M_CodJogo
      End Get
      Set(ByVal Value As Integer)
         Me.M_CodJogo = Value
      End Set
   End Property
   Public Property CodEquipeA() As Integer
      Get
         Return Me.M_CodEquipeA
      End Get
      Set(ByVal Value As Integer)
         Me.M_CodEquipeA = Value
      End Set
   End Property
   Public Property CodEquipeB() As Integer
      Get
         Return Me.M_CodEquipeB
      End Get
      Set(ByVal Value As Integer)
         Me.M_CodEquipeB = Value
      End Set
   End Property
   Public Property DscDiretorioBanco() As String
      Get
         Return Me.M_DscDiretorioBanco
      End Get
      Set(ByVal Value As String)
         Me.M_DscDiretorioBanco = Value
      End Set
   End Property
   ''' <summary>
   ''' Setting this only changes the flag in memory; this class makes no database call.
   ''' </summary>
   Public Property SumulaValidada() As Boolean
      Get
         Return Me.M_SumulaValidada
      End Get
      Set(ByVal Value As Boolean)
         Me.M_SumulaValidada = Value
      End Set
   End Property
   Public Property UsaInternet() As Boolean
      Get
         Return Me.M_UsaInternet
      End Get
      Set(ByVal Value As Boolean)
         Me.M_UsaInternet = Value
      End Set
   End Property

   Public Property iTempoPeriodo() As Integer
      Get
         Return Me.M_iTempoPeriodo
      End Get
      Set(ByVal Value As Integer)
         Me.M_iTempoPeriodo = Value
      End Set
   End Property
   Public Property iTempoProrrogacao() As Integer
      Get
         Return Me.M_iTempoProrrogacao
      End Get
      Set(ByVal Value As Integer)
         Me.M_iTempoProrrogacao = Value
      End Set
   End Property
   ''' <summary>
   ''' This is stored apart from CodFederacao, and neither setter updates the other.
   ''' </summary>
   Public Property CodConfederacao() As Integer
      Get
         Return Me.M_CodConfederacao
      End Get
      Set(ByVal Value As Integer)
         Me.M_CodConfederacao = Value
      End Set
   End Property

End Class
