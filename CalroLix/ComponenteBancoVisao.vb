''' <summary>
''' Holds two free-text strings, Funcao and Profissional, with no checks; both start as Nothing
''' until set, so readers must handle null.
''' </summary>
Public Class ComponenteBancoVisao

    Private m_Funcao As String

    Public Property Funcao() As String
        Get
            Return m_Funcao
        End Get
        Set(ByVal value As String)
            m_Funcao = value
        End Set
    End Property

    Private m_Profissional As String

    Public Property Profissional() As String
        Get
            Return m_Profissional
        End Get
        Set(ByVal value As String)
            m_Profissional = value
        End Set
    End Property

End Class
