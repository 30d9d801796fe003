' Holds one line style's color, as decimal ARGB text, and width. ActivitySettings copies both to
' and from the Document's line settings.
Namespace ZallaLor
<Serializable()>
Public Class Line
    Private _color As String = "-16777216"
    Private _width As Single = 1
    Public Property Color() As String
        Get
            Return _color
        End Get
        Set(ByVal Value As String)
            _color = Value
        End Set
    End Property

    Public Property Width() As Single
        Get
            Return _width
        End Get
        Set(ByVal Value As Single)
            _width = Value
        End Set
    End Property
End Class
End Namespace
