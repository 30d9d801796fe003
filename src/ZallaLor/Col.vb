' Holds one column's index, width and left position, all set by the constructor and freely
' changeable afterwards; nothing checks that widths and left offsets of neighbouring columns
' agree.
Namespace ZallaLor
Public Class Col

    Private _intIndex As Integer
    Private _intWidth As Integer
    Private _intLeft As Integer

    Public Property Index() As Integer
        Get
            Return _intIndex
        End Get
        Set(ByVal value As Integer)
            _intIndex = value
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

    Public Property Left() As Integer
        Get
            Return _intLeft
        End Get
        Set(ByVal value As Integer)
            _intLeft = value
        End Set
    End Property

    Public Sub New(ByVal index As Integer, ByVal width As Integer, ByVal left As Integer)
        Me.Index = index
        Me.Width = width
        Me.Left = left
    End Sub

End Class
End Namespace
