' Lays out a rectangular page as an equal grid. The constructor stores the geometry and styling
' and creates a Header whose height is taken off the top of the area. BuildPage then fills Rows,
' Cols and Cells from the remaining space. Cells are numbered row by row, and each Cell records
' its column and row number so that derived classes such as DocumentPage can place content per
' cell. Integer division is used throughout, so a remainder of a few units at the bottom and right
' edge stays outside the grid.
Namespace ZallaLor
Public Class Page
    '----------------------------------------------------------------------------------
    ' Private Variables
    '----------------------------------------------------------------------------------
    Private _intIndex As Integer
    Private _sngScale As Single
    Private _intWidth As Integer
    Private _intHeight As Integer
    Private _intTop As Integer
    Private _intLeft As Integer
    Private _objFont As Font
    Private _objFontColor As Color = Color.Black
    Private _objLineColor As Color = Color.Black
    Private _sngLineWidth As Single = 1
    ''' <summary>
    ''' The grid built here does not use this value; DocumentPage reads it to inset its card tables.
    ''' </summary>
    Private _intCellPadding As Integer = 25 '.25".
    Private _intNumberOfRows As Integer = 1
    Private _intNumberOfCols As Integer = 1
    ''' <summary>
    ''' New replaces these defaults of 1, and BuildPage recomputes NumberOfCells as rows times
    ''' columns, overwriting whatever was set before.
    ''' </summary>
    Private _intNumberOfCells As Integer = 1
    Private _objHeader As Header

    ''' <summary>
    ''' BuildPage clears all three collections before refilling them, so they always hold the grid
    ''' from the latest build.
    ''' </summary>
    Private _objCells As New ObjectModel.Collection(Of Cell)
    Private _objRows As New ObjectModel.Collection(Of Row)
    Private _objCols As New ObjectModel.Collection(Of Col)
    '----------------------------------------------------------------------------------
    ' Public Properties
    '----------------------------------------------------------------------------------
    Public Property Index() As Integer
        Get
            Return _intIndex
        End Get
        Set(ByVal Value As Integer)
            _intIndex = Value
        End Set
    End Property
    Public Property Scale() As Single
        Get
            Return _sngScale
        End Get
        Set(ByVal Value As Single)
            _sngScale = Value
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
    Public Property Font() As Font
        Get
            Return _objFont
        End Get
        Set(ByVal Value As Font)
            _objFont = Value
        End Set
    End Property
    Public Property FontColor() As Color
        Get
            Return (_objFontColor)
        End Get
        Set(ByVal Value As Color)
            _objFontColor = Value
        End Set
    End Property
    Public Property LineColor() As Color
        Get
            Return (_objLineColor)
        End Get
        Set(ByVal Value As Color)
            _objLineColor = Value
        End Set
    End Property
    Public Property LineWidth() As Single
        Get
            Return _sngLineWidth
        End Get
        Set(ByVal Value As Single)
            _sngLineWidth = Value
        End Set
    End Property
    Public Property CellPadding() As Integer
        Get
            Return _intCellPadding
        End Get
        Set(ByVal Value As Integer)
            _intCellPadding = Value
        End Set
    End Property
    Public Property NumberOfRows() As Integer
        Get
            Return _intNumberOfRows
        End Get
        Set(ByVal Value As Integer)
            _intNumberOfRows = Value
        End Set
    End Property
    Public Property NumberOfCols() As Integer
        Get
            Return _intNumberOfCols
        End Get
        Set(ByVal Value As Integer)
            _intNumberOfCols = Value
        End Set
    End Property
    Public Property NumberOfCells() As Integer
        Get
            Return _intNumberOfCells
        End Get
        Set(ByVal Value As Integer)
            _intNumberOfCells = Value
        End Set
    End Property
    Public ReadOnly Property Cells() As ObjectModel.Collection(Of Cell)
        Get
            Return (_objCells)
        End Get
    End Property
    Public ReadOnly Property Rows() As ObjectModel.Collection(Of Row)
        Get
            Return (_objRows)
        End Get
    End Property
    Public ReadOnly Property Cols() As ObjectModel.Collection(Of Col)
        Get
            Return (_objCols)
        End Get
    End Property
    Public Property Header() As Header
        Get
            Return (_objHeader)
        End Get
        Set(ByVal Value As Header)
            _objHeader = Value
        End Set
    End Property
    '----------------------------------------------------------------------------------
    ' Public Methods
    '----------------------------------------------------------------------------------
    Public Sub New(ByVal index As Integer, _
                    ByVal top As Integer, _
                    ByVal left As Integer, _
                    ByVal height As Integer, _
                    ByVal width As Integer, _
                    ByVal rows As Integer, _
                    ByVal columns As Integer, _
                    ByVal objFont As Font, _
                    ByVal objFontColor As Color, _
                    ByVal objLineColor As Color, _
                    ByVal lineWidth As Single, _
                    ByVal scale As Single, _
                    ByVal headerText As String)

        Me.Index = index
        Me.Top = top
        Me.Left = left
        Me.Height = height
        Me.Width = width
        Me.NumberOfRows = rows
        Me.NumberOfCols = columns
        Me.Font = objFont
        Me.FontColor = objFontColor
        Me.LineColor = objLineColor
        Me.LineWidth = lineWidth
        Me.Scale = scale


        ' Trim turns Nothing or whitespace-only text into an empty string, so those cases build
        ' the header with 0 instead of 30. The header must exist before BuildPage, which reads
        ' Header.Height.
        If Not Trim(headerText) = "" Then
            Me.Header = New Header(width, 30, left, top, headerText)    'Create a Header object
        Else
            Me.Header = New Header(width, 0, left, top, headerText)     'Create a Header object
        End If
        BuildPage()                 'Build the page cells.
    End Sub 'New
    ''' <summary>
    ''' The grid height excludes the header, and the grid starts just below it. Every row gets the
    ''' same integer height and every column the same width. Example: with Height 1000, a
    ''' Header.Height of 30 and 4 rows, 970 units remain. Rows are then 242 high with tops at
    ''' Top+30, +272, +514 and +756, and 2 units at the bottom stay unused.
    ''' </summary>
    Private Sub BuildPage()
        Me.Rows.Clear()
        Me.Cols.Clear()
        Me.Cells.Clear()

        Dim intPreviousColLeft, intPreviousColNumber, intNewColLeft, intNewColNumber, intNewColWidth, intNewCellLeft, intNewCellTop As Integer
        Dim intPreviousRowTop, intNewRowTop, intNewRowNumber As Integer
        Dim intNewRowHeight, intNewCellHeight, intNewCellIndex As Integer

        Dim intPageHeight, intPageTop, intPageLeft As Integer
        intPageHeight = Me.Height - Me.Header.Height
        intPageTop = Me.Top + Me.Header.Height
        intPageLeft = Me.Left

        ' Zero rows or columns throw DivideByZeroException here and in the width calculation
        ' below.
        intNewCellHeight = (intPageHeight) \ Me.NumberOfRows
        intNewRowHeight = intNewCellHeight

        intNewColWidth = (Me.Width) \ Me.NumberOfCols

        For intNewRowNumber = 0 To Me.NumberOfRows - 1
            ' intPreviousRowTop is reset to the grid top on every pass, so each row top is
            ' computed directly as grid top plus row number times row height rather than
            ' accumulated.
            intPreviousRowTop = intPageTop
            intNewRowTop = intPreviousRowTop + ((intNewCellHeight) * intNewRowNumber)
            Me.Rows.Add(New Row(intNewRowNumber, intNewRowHeight, intNewRowTop))
        Next

        For intNewColNumber = 0 To Me.NumberOfCols - 1
            intPreviousColLeft = intPageLeft
            intNewColLeft = intPreviousColLeft + ((intNewColWidth) * intNewColNumber)
            Me.Cols.Add(New Col(intNewColNumber, intNewColWidth, intNewColLeft))
        Next

        Me.NumberOfCells = Me.NumberOfRows * Me.NumberOfCols

        ' Cells are created in row-major order. intPreviousColNumber starts at 0 as a local
        ' default, counts up, and wraps to 0 when it reaches the column count, while the row is
        ' the index integer-divided by the column count. Example with 3 columns: index 4 gets
        ' column 1 and row 1, taking the Left of Cols(1) and the Top of Rows(1).
        For intNewCellIndex = 0 To Me.NumberOfCells - 1
            If intPreviousColNumber = Me.Cols.Count Then 'Restart the col Number.
                intPreviousColNumber = 0
            End If

            intNewCellLeft = Me.Cols(intPreviousColNumber).Left
            intNewRowNumber = intNewCellIndex \ Me.Cols.Count
            intNewCellTop = Me.Rows.Item(intNewRowNumber).Top

            ' Every cell shares the column width and row height computed above, so Cells(i)
            ' exactly covers the crossing of its row and column.
            Me.Cells.Add(New Cell(intNewCellIndex, intNewColWidth, intNewRowHeight, intNewCellLeft, intNewCellTop, intPreviousColNumber, intNewRowNumber))
            intPreviousColNumber += 1
        Next 'intNewCellIndex
    End Sub 'BuildPage
End Class
End Namespace
