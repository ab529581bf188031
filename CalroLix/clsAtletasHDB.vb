''' <summary>
''' Holds one record of four values, each read and written through a property that stores or returns
''' its private field unchanged, with no checks or conversion. codAtleta and numAtleta are integers
''' starting at zero; nomAtleta and Tempo are strings left Nothing until set, so Tempo stays text
''' and is never parsed.
''' </summary>
Public Class clsAtletasHDB

    Private M_codAtleta As Integer
    Private M_numAtleta As Integer
    Private M_nomAtleta As String
    Private M_Tempo As String

    Property codAtleta() As Integer
        Get
            Return Me.M_codAtleta
        End Get
        Set(ByVal value As Integer)
            Me.M_codAtleta = value
        End Set
    End Property


    Property numAtleta() As Integer
        Get
            Return Me.M_numAtleta
        End Get
        Set(ByVal value As Integer)
            Me.M_numAtleta = value
        End Set
    End Property

    Property nomAtleta() As String
        Get
            Return Me.M_nomAtleta
        End Get
        Set(ByVal value As String)
            Me.M_nomAtleta = value
        End Set
    End Property

    Property Tempo() As String
        Get
            Return Me.M_Tempo
        End Get
        Set(ByVal value As String)
            Me.M_Tempo = value
        End Set
    End Property
End Class
