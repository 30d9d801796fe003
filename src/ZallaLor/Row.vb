' Holds the position of one horizontal band of a grid: its zero-based index, its height and its
' top coordinate.
Namespace ZallaLor
''' <summary>
''' Page.BuildPage and the Table constructor create one Row per grid row, all with the same height,
''' and do not change them afterwards.
''' </summary>
Public Class Row
    '----------------------------------------------------------------------------------
    ' Private Variables
    '----------------------------------------------------------------------------------
    Private _intIndex As Integer
    Private _intHeight As Integer
    Private _intTop As Integer
    '----------------------------------------------------------------------------------
    ' Public Properties
    ' Note: These are properties shared between the Cell class and Row class.
    '----------------------------------------------------------------------------------
    Public Property Index() As Integer
        Get
            Return (_intIndex)
        End Get
        Set(ByVal Value As Integer)
            _intIndex = Value
        End Set
    End Property
    Public Property Height() As Integer
        Get
            Return _intHeight
        End Get
        Set(ByVal Value As Integer)
            _intHeight = Value
        End Set
    End Property
    Public Property Top() As Integer
        Get
            Return _intTop
        End Get
        Set(ByVal Value As Integer)
            _intTop = Value
        End Set
    End Property
    '----------------------------------------------------------------------------------
    ' Public Method
    '----------------------------------------------------------------------------------
    Public Sub New(ByVal index As Integer, _
                   ByVal height As Integer, _
                   ByVal top As Integer)
        'The parameters correspond to a Page Collection.
        Me.Index = index
        Me.Height = height
        ' Top is an absolute coordinate, not an offset within the grid: the builders pass grid top
        ' plus index times height, and each Cell in the row takes this same value as its top.
        Me.Top = top
    End Sub 'New
End Class
End Namespace
