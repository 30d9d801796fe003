' Holds one grid cell's data: its index, its text, its size and position, and its row and column
' numbers. The constructor sets every value except Text, which stays Nothing until a caller
' assigns it. The properties do no validation, so negative or inconsistent sizes and coordinates
' are stored as given.
Namespace ZallaLor
''' <summary>
''' Cell constructor fixes everything except Text.
''' </summary>
Public Class Cell

    Private _intIndex As Integer
    Private _strText As String
    Private _intWidth As Integer
    Private _intHeight As Integer
    Private _intTop As Integer
    Private _intLeft As Integer
    Private _intRowNumber As Integer
    Private _intColNumber As Integer

    Public Property Index() As Integer
        Get
            Return _intIndex
        End Get
        Set(ByVal value As Integer)
            _intIndex = value
        End Set
    End Property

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

    Public Property RowNumber() As Integer
        Get
            Return _intRowNumber
        End Get
        Set(ByVal value As Integer)
            _intRowNumber = value
        End Set
    End Property

    Public Property ColNumber() As Integer
        Get
            Return _intColNumber
        End Get
        Set(ByVal value As Integer)
            _intColNumber = value
        End Set
    End Property


    ''' <summary>
    ''' The arguments are in the order left, top, column, row. Swapping positional values transposes
    ''' a cell's position or grid coordinates without any error.
    ''' </summary>
    Public Sub New(ByVal index As Integer, ByVal width As Integer, ByVal height As Integer, ByVal left As Integer, ByVal top As Integer, ByVal columnNumber As Integer, ByVal rowNumber As Integer)
        Me.Index = index
        Me.Width = width
        Me.Height = height
        Me.Left = left
        Me.Top = top
        Me.ColNumber = columnNumber
        Me.RowNumber = rowNumber
    End Sub

End Class
End Namespace
