' Holds the call-page font as plain serializable values: family name, color as decimal ToArgb
' text, point size and FontStyle text. ActivitySettings fills these from a Font in SaveSettings
' and rebuilds a Font from them in ApplySettings.
Namespace ZallaLor
<Serializable()>
Public Class CallPageFont
    Private _name As String = "Arial"
    Private _color As String = "-16777216"
    ''' <summary>
    ''' ApplySettings raises any size below 3 to 3 when it builds the Font.
    ''' </summary>
    Private _size As Single = 14
    Private _style As String = "Regular"

    Public Property Name() As String
        Get
            Return _name
        End Get
        Set(ByVal Value As String)
            _name = Value
        End Set
    End Property

    Public Property Color() As String
        Get
            Return _color
        End Get
        Set(ByVal Value As String)
            _color = Value
        End Set
    End Property

    Public Property Size() As Single
        Get
            Return _size
        End Get
        Set(ByVal Value As Single)
            _size = Value
        End Set
    End Property
    Public Property Style() As String
        Get
            Return _style
        End Get
        Set(ByVal Value As String)
            _style = Value
        End Set
    End Property
End Class
End Namespace
