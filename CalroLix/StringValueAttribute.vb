''' <summary>
''' Attribute that carries one string value, set through the constructor. The setter is Protected,
''' so outside code can only read it.
''' </summary>
Public Class StringValueAttribute
    Inherits System.Attribute

    Private m_StringValue As String

    Public Property StringValue() As String
        Get
            Return m_StringValue
        End Get
        Protected Set(ByVal value As String)
            m_StringValue = value
        End Set
    End Property

    Public Sub New(ByVal value As String)

        Me.StringValue = value

    End Sub

End Class
