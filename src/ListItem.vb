''' <summary>
''' Pairs a string value with display text, both set by the constructor and changeable afterward;
''' Value reads and writes the mID field, while Text reads and writes mName.
''' </summary>
Public Class ListItem

    Private mID As String
    Private mName As String

    Public Sub New(ByVal Value As String, ByVal Text As String)
        mID = Value
        mName = Text
    End Sub

    Public Property Value() As String
        Get
            Return mID
        End Get
        Set(ByVal value As String)
            mID = value
        End Set
    End Property

    Public Property Text() As String
        Get
            Return mName
        End Get
        Set(ByVal value As String)
            mName = value
        End Set
    End Property
End Class
