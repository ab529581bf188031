''' <summary>
''' Button for an in-game action, such as a scored shot or a foul. It also carries the fundamento
''' Guid that a click handler can read back. _TipoFaltaEnum alone picks the images: the three shot
''' kinds each have their own image pair, and every other value shares the foul images. _TipoBotao
''' is stored but plays no part in choosing images here.
''' </summary>
Public Class btnAcao

    Inherits System.Windows.Forms.Button

    Public Enum tipoBotao
        Ponto
        Falta
    End Enum

    Private m__TipoBotao As tipoBotao
    Public Property _TipoBotao() As tipoBotao
        Get
            Return m__TipoBotao
        End Get
        Set(ByVal value As tipoBotao)
            m__TipoBotao = value
        End Set
    End Property

    ''' <summary>
    ''' Beyond identifying the action, this value selects both the hover image and the resting image
    ''' in the two mouse handlers below.
    ''' </summary>
    Private m__TipoFaltaEnum As Structures.EnumFundamento
    Public Property _TipoFaltaEnum() As Structures.EnumFundamento
        Get
            Return m__TipoFaltaEnum
        End Get
        Set(ByVal value As Structures.EnumFundamento)
            m__TipoFaltaEnum = value
        End Set
    End Property

    Private m__PkFundamento As Guid
    Public Property _PkFundamento() As Guid
        Get
            Return m__PkFundamento
        End Get
        Set(ByVal value As Guid)
            m__PkFundamento = value
        End Set
    End Property

    ''' <summary>
    ''' Shows the hand cursor and the hover image. Arremesso1Ponto, Arremesso2Pontos and
    ''' Arremesso3Pontos each map to their own image, and any other value falls through to the foul
    ''' hover image.
    ''' </summary>
    Private Sub btnAcao_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Cursor = Cursors.Hand

        Select Case _TipoFaltaEnum
            Case Structures.EnumFundamento.Arremesso1Ponto
                Me.BackgroundImage = My.Resources.btn_1pt_mouseover
            Case Structures.EnumFundamento.Arremesso2Pontos
                Me.BackgroundImage = My.Resources.btn_2pt_mouseover
            Case Structures.EnumFundamento.Arremesso3Pontos
                Me.BackgroundImage = My.Resources.btn_3pt_mouseover
            Case Else
                Me.BackgroundImage = My.Resources.btn_falta_hover
        End Select

    End Sub

    ''' <summary>
    ''' Undoes the enter handler: it resets the cursor and picks the resting image with the same
    ''' case split. A new case added to one Select should also be added to the other, or leaving the
    ''' button will show a mismatched image.
    ''' </summary>
    Private Sub btnAcao_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Cursor = Cursors.Default

        Select Case _TipoFaltaEnum
            Case Structures.EnumFundamento.Arremesso1Ponto
                Me.BackgroundImage = My.Resources.btn_1_ponto
            Case Structures.EnumFundamento.Arremesso2Pontos
                Me.BackgroundImage = My.Resources.btn_2_pontos

            Case Structures.EnumFundamento.Arremesso3Pontos
                Me.BackgroundImage = My.Resources.btn_3_pontos
            Case Else
                Me.BackgroundImage = My.Resources.btn_falta

        End Select

    End Sub


End Class
