''' <summary>
''' Carries one row of values: two optional Integers, each paired with a byte array, and a required
''' Integer NrPeriodo. The nullable numbers start as Nothing, so a missing value stays distinct from
''' zero, while NrPeriodo defaults to 0. The byte arrays are stored and returned as the same
''' reference, so changing an array after setting it changes what the property returns.
''' </summary>
Public Class ContagemPontosVisao

    Private m_NrCamisa As Nullable(Of Integer)

    Public Property NrCamisa() As Nullable(Of Integer)
        Get
            Return m_NrCamisa
        End Get
        Set(ByVal value As Nullable(Of Integer))
            m_NrCamisa = value
        End Set
    End Property

    Private m_ImgFundoCamisa As Byte()

    Public Property ImgFundoCamisa() As Byte()
        Get
            Return m_ImgFundoCamisa
        End Get
        Set(ByVal value As Byte())
            m_ImgFundoCamisa = value
        End Set
    End Property

    Private m_NrPonto As Nullable(Of Integer)

    Public Property NrPonto() As Nullable(Of Integer)
        Get
            Return m_NrPonto
        End Get
        Set(ByVal value As Nullable(Of Integer))
            m_NrPonto = value
        End Set
    End Property

    Private m_ImgFundoPonto As Byte()

    Public Property ImgFundoPonto() As Byte()
        Get
            Return m_ImgFundoPonto
        End Get
        Set(ByVal value As Byte())
            m_ImgFundoPonto = value
        End Set
    End Property

    Private m_NrPeriodo As Integer

    Public Property NrPeriodo() As Integer
        Get
            Return m_NrPeriodo
        End Get
        Set(ByVal value As Integer)
            m_NrPeriodo = value
        End Set
    End Property

End Class
