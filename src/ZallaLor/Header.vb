' Holds a header's text, size and position. The constructor sets all five values through the
' property setters, with no validation. Unlike Cell, the header's text is passed to the
' constructor, as its last argument after width, height, left and top.
Namespace ZallaLor
Public Class Header
    Private _strText As String
    Private _intWidth As Integer
    Private _intHeight As Integer
    Private _intTop As Integer
    Private _intLeft As Integer

    Public Property Text() As String
        Get
            Return _strText
        End Get
        Set(ByVal value As String)
            _strText = value
        End Set
    End Property

    Public Property Width() As Integer
        Get
            Return _intWidth
        End Get
        Set(ByVal value As Integer)
            _intWidth = value
        End Set
    End Property
    Public Property Height() As Integer
        Get
            Return _intHeight
        End Get
        Set(ByVal value As Integer)
            _intHeight = value
        End Set
    End Property

    Public Property Top() As Integer
        Get
            Return _intTop
        End Get
        Set(ByVal value As Integer)
            _intTop = value
        End Set
    End Property

    Public Property Left() As Integer
        Get
            Return _intLeft
        End Get
        Set(ByVal value As Integer)
            _intLeft = value
        End Set
    End Property

    ''' <summary>
    ''' Left comes before top here, as in Cell; passing them in the other order moves the header
    ''' without any error.
    ''' </summary>
    Public Sub New(ByVal width As Integer, ByVal height As Integer, ByVal left As Integer, ByVal top As Integer, ByVal text As String)
        Me.Width = width
        Me.Height = height
        Me.Left = left
        Me.Top = top
        Me.Text = text
    End Sub

End Class
End Namespace
