''' <summary>
''' Button that stores a player Guid and an integer value for whichever handler reads them on click.
''' It adds no behaviour or drawing of its own.
''' </summary>
Public Class btnFalta
    Inherits System.Windows.Forms.Button

    Private m__pkJogador As Guid
    Public Property _pkJogador() As Guid
        Get
            Return m__pkJogador
        End Get
        Set(ByVal value As Guid)
            m__pkJogador = value
        End Set
    End Property

    Private m__Valor As Integer
    Public Property _Valor() As Integer
        Get
            Return m__Valor
        End Get
        Set(ByVal value As Integer)
            m__Valor = value
        End Set
    End Property
End Class
