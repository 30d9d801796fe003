' Splits a rectangle into a grid of equal rows and columns and stores the pieces as Row, Col and
' Cell objects, using the same row-major scheme as Page.BuildPage but with no header. All of the
' work happens in the constructor. The properties afterwards only hold the resulting geometry, so
' changing Top, Width or the others later does not move the existing rows, columns or cells.
Namespace ZallaLor
Public Class Table
    '----------------------------------------------------------------------------------
    ' Private Variables
    ' Note: These are the variables shared between the Cell Class and the Table Class.
    '----------------------------------------------------------------------------------
    Private _intIndex As Integer
    Private _intWidth As Integer
    Private _intHeight As Integer
    Private _intTop As Integer
    Private _intLeft As Integer

    ''' <summary>
    ''' These per-table collections are filled only by the constructor, so each Table holds its own
    ''' grid apart from the page's.
    ''' </summary>
    Private _cells As New ObjectModel.Collection(Of Cell)
    Private _rows As New ObjectModel.Collection(Of Row)
    Private _cols As New ObjectModel.Collection(Of Col)
    '----------------------------------------------------------------------------------
    ' Public Properties
    ' Note: These are properties shared between the Cell Class and the Table Class.
    '----------------------------------------------------------------------------------
    Public Property Index() As Integer
        Get
            Return _intIndex
        End Get
        Set(ByVal Value As Integer)
            _intIndex = Value
        End Set
    End Property
    Public Property Width() As Integer
        Get
            Return _intWidth
        End Get
        Set(ByVal Value As Integer)
            _intWidth = Value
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
    Public Property Left() As Integer
        Get
            Return _intLeft
        End Get
        Set(ByVal Value As Integer)
            _intLeft = Value
        End Set
    End Property

    Public ReadOnly Property Cells() As ObjectModel.Collection(Of Cell)
        Get
            Return (_cells)
        End Get
    End Property
    Public ReadOnly Property Rows() As ObjectModel.Collection(Of Row)
        Get
            Return (_rows)
        End Get
    End Property
    Public ReadOnly Property Cols() As ObjectModel.Collection(Of Col)
        Get
            Return (_cols)
        End Get
    End Property
    ''' <summary>
    ''' Rows come before columns in this signature, and top and left come before height and width.
    ''' </summary>
    Public Sub New(ByVal index As Integer, _
               ByVal numberOfRows As Integer, _
               ByVal numberOfColumns As Integer, _
               ByVal top As Integer, _
               ByVal left As Integer, _
               ByVal height As Integer, _
               ByVal width As Integer)

        Me.Index = index

        Me.Top = top
        Me.Left = left
        Me.Height = height
        Me.Width = width

        Dim intNewRowNumber, intNewColNumber, intNumberOfCells As Integer
        Dim intPreviousColNumber, intNewColLeft, intNewColWidth, intNewCellLeft, intNewCellTop As Integer
        Dim intNewRowTop, intNewRowHeight, intNewCellIndex As Integer

        ' "\" divides as Integer and drops the remainder, so the rows stay inside the
        ' table. Example: height 100 over 6 rows gives 16 each, ending 4 units short of the bottom.
        ' Zero rows or columns throw DivideByZeroException.
        intNewRowHeight = Me.Height \ numberOfRows
        intNewColWidth = Me.Width \ numberOfColumns

        For intNewRowNumber = 0 To numberOfRows - 1
            ' Row tops are offset from the top argument, which equals Me.Top; with top 50 and row
            ' height 16, the six rows start at 50, 66, 82, 98, 114 and 130.
            intNewRowTop = top + (intNewRowHeight * intNewRowNumber)
            Me.Rows.Add(New Row(intNewRowNumber, intNewRowHeight, intNewRowTop))
        Next

        For intNewColNumber = 0 To numberOfColumns - 1
            intNewColLeft = left + (intNewColWidth * intNewColNumber)
            Me.Cols.Add(New Col(intNewColNumber, intNewColWidth, intNewColLeft))
        Next

        intNumberOfCells = numberOfRows * numberOfColumns

        ' Cells follow row-major order with a wrapping column counter, so a cell's index equals
        ' its row times the column count plus its column. In a six-by-five card table, cell 7 is
        ' column 2 of row 1, and cell 29 is the last, column 4 of row 5.
        For intNewCellIndex = 0 To intNumberOfCells - 1
            If intPreviousColNumber = Me.Cols.Count Then 'Restart the col Number.
                intPreviousColNumber = 0
            End If

            intNewCellLeft = Me.Cols(intPreviousColNumber).Left
            intNewRowNumber = intNewCellIndex \ Me.Cols.Count
            intNewCellTop = Me.Rows.Item(intNewRowNumber).Top

            ' Each cell takes the shared column width and row height, so the cells tile the table
            ' without overlapping.
            Me.Cells.Add(New Cell(intNewCellIndex, intNewColWidth, intNewRowHeight, intNewCellLeft, intNewCellTop, intPreviousColNumber, intNewRowNumber))
            intPreviousColNumber += 1
        Next 'intNewCellIndex 
    End Sub 'New
End Class
End Namespace
