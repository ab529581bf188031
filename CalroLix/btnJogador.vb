''' <summary>
''' Player button that keeps the player's name, number, team key and home or visitor side.
''' Selecionado drives its look: selected buttons show the active background, and the others preview
''' it only while the pointer is over them. Mouse hover can briefly replace either look with the
''' hover image. MouseLeave then restores the image that matches the selection state.
''' </summary>
Public Class btnJogador
    Inherits System.Windows.Forms.Button

    Private m__Nome As String
    Public Property _Nome() As String
        Get
            Return m__Nome
        End Get
        Set(ByVal value As String)
            m__Nome = value
        End Set
    End Property

    Private m__Numero As Integer
    Public Property _Numero() As Integer
        Get
            Return m__Numero
        End Get
        Set(ByVal value As Integer)
            m__Numero = value
        End Set
    End Property

    Private m__PKEquipe As Integer
    Public Property _PKEquipe() As Integer
        Get
            Return m__PKEquipe
        End Get
        Set(ByVal value As Integer)
            m__PKEquipe = value
        End Set
    End Property

    Private m__CasaVisitante As Structures.EnumTipoEquipe
    Public Property _CasaVisitante() As Structures.EnumTipoEquipe
        Get
            Return m__CasaVisitante
        End Get
        Set(ByVal value As Structures.EnumTipoEquipe)
            m__CasaVisitante = value
        End Set
    End Property

    Private m_Selecionado As Boolean
    ''' <summary>
    ''' Assigning this property repaints at once, so a caller that selects or deselects a player
    ''' sees the change without any mouse event. Setting it to True shows fundo_botao_ativo; setting
    ''' it to False shows fundo_botao.
    ''' </summary>
    Public Property Selecionado() As Boolean
        Get
            Return m_Selecionado
        End Get
        Set(ByVal value As Boolean)
            m_Selecionado = value

            If value Then
                Me.BackgroundImage = My.Resources.fundo_botao_ativo
            Else
                Me.BackgroundImage = My.Resources.fundo_botao
            End If
        End Set
    End Property

    ''' <summary>
    ''' Runs once the pointer rests over the button, and it replaces the background whether or not
    ''' the player is selected. The leave handler below puts back the correct image afterwards.
    ''' </summary>
    Protected Overrides Sub OnMouseHover(ByVal e As System.EventArgs)

        Me.BackgroundImage = My.Resources.btn_jogador_mouseover

    End Sub


    ''' <summary>
    ''' Only unselected buttons react: they get the hand cursor and preview the active background. A
    ''' selected button keeps its image and cursor unchanged.
    ''' </summary>
    Private Sub btnJogador_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.MouseEnter
        If Not m_Selecionado Then
            Me.Cursor = Cursors.Hand
            Me.BackgroundImage = My.Resources.fundo_botao_ativo
        End If
    End Sub

    ''' <summary>
    ''' Unselected buttons return to the plain background and default cursor. Selected buttons get
    ''' the active image set again, which undoes any hover image from OnMouseHover.
    ''' </summary>
    Private Sub btnJogador_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.MouseLeave
        If Not m_Selecionado Then
            Me.Cursor = Cursors.Default
            Me.BackgroundImage = My.Resources.fundo_botao
        Else
            Me.BackgroundImage = My.Resources.fundo_botao_ativo
        End If
    End Sub
End Class
