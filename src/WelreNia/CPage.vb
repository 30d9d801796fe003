Namespace WelreNia
''' <summary>
''' A page area split into an evenly sized grid of cells, laid out below an optional header band.
''' The constructor builds everything.
''' </summary>
Public Class CPage

#Region "Properties"
    '-------------------------------------------------------------------
    ' Name:		    CPage
    ' Purpose:	    Page class
    '-------------------------------------------------------------------

    ' Name of module for error handling
    Private _strModuleName As String = "CPage"

    Public Property Index() As Integer = 0
    Public Property Scale() As Single
    Public Property Width() As Integer = 0
    Public Property Height() As Integer = 0
    Public Property Top() As Integer = 0
    Public Property Left() As Integer = 0
    Public Property Font As Font
    Public Property FontColor() As Color = Color.Black
    Public Property LineColor() As Color = Color.Black
    Public Property LineWidth() As Single = 1
    Public Property CellPadding() As Integer = 25

    Public Property NumberOfRows() As Integer = 1
    Public Property NumberOfCols() As Integer = 1
    Public Property NumberOfCells() As Integer = 1

    Public Property Cells() As CCellCollection = New CCellCollection
    Public Property Rows() As CRowCollection = New CRowCollection
    Public Property Cols() As CColCollection = New CColCollection
    Public Property Header() As CHeader

#End Region

#Region "Constructors"

    Sub New(ByVal intIndex As Integer, ByVal intTop As Integer, ByVal intLeft As Integer, ByVal intHeight As Integer, ByVal intWidth As Integer, ByVal intRows As Integer, ByVal intCols As Integer, ByVal objFont As Font, ByVal objFontColor As Color, ByVal objLineColor As Color, ByVal sngLineWidth As Single, ByVal sngScale As Single, ByVal strHeaderText As String)
        Index = intIndex
        Top = intTop
        Left = intLeft
        Height = intHeight
        Width = intWidth
        NumberOfRows = intRows
        NumberOfCols = intCols
        Font = objFont
        FontColor = objFontColor
        LineColor = objLineColor
        LineWidth = sngLineWidth
        Scale = sngScale

        Try

            ' Blank or whitespace-only text gives a zero-height header, so the grid takes the full
            ' page height.
            If Trim(strHeaderText) <> "" Then
                Header = New CHeader(Width, 30, Left, Top, strHeaderText)
            Else
                Header = New CHeader(Width, 0, Left, Top, strHeaderText)
            End If

            BuildPage()

        Catch ex As Exception

            ' Notify user of any error that occurs
            HandleException(_strModuleName, ex)

        End Try
    End Sub

#End Region

#Region "BuildPage"
    Private Sub BuildPage()
        Dim intX As Integer
        Dim intColNumber As Integer
        Dim intColLeft As Integer
        Dim intColWidth As Integer
        Dim intRowTop As Integer
        Dim intRowHeight As Integer
        Dim intPageTop As Integer
        Dim objCell As CCell
        Dim objRow As CRow
        Dim objCol As CCol
        Dim intRowNumber As Integer
        Dim intTotalHeightIncludingHeader As Integer

        ' If a step fails, the Catch reports it and the collections keep whatever was added before
        ' it.
        Try
            ' Clear everything on redraw
            Rows.Clear()
            Cols.Clear()
            Cells.Clear()

            ' This is the height left for the grid once the header band is taken off. The
            ' divisions below are floating point, rounded into Integers. For example, a page 1000
            ' high with a 30 header over 3 rows gives 970 / 3 = 323 per row. Zero rows or columns
            ' make that conversion fail.
            intTotalHeightIncludingHeader = Height - Header.Height


            ' Calculate Row size
            intRowHeight = intTotalHeightIncludingHeader / NumberOfRows

            ' Calculate Column Size
            intColWidth = (Width / NumberOfCols)

            ' Get the Top of the first row below the header
            intPageTop = Top + Header.Height

            ' Build Row negating for header
            For intX = 0 To NumberOfRows - 1
                ' Row tops step down from just below the header, so row 0 starts at Top +
                ' Header.Height.
                intRowTop = intPageTop + (intRowHeight * intX)
                objRow = New CRow(intX, intRowHeight, intRowTop)
                Rows.Add(objRow)
            Next

            ' Build Columns
            For intX = 0 To NumberOfCols - 1
                intColLeft = Left + (intColWidth * intX)
                objCol = New CCol(intX, intColWidth, intColLeft)
                Cols.Add(objCol)
            Next

            ' Set number of cells total on page
            NumberOfCells = NumberOfRows * NumberOfCols

            ' Build the Cells and give each a size and location
            For intX = 0 To NumberOfCells - 1
                ' Cells are numbered row by row. The column wraps to 0 once it reaches the column
                ' count, and the row is the index integer-divided by that count. For example, cell
                ' 4 of a 3-column grid is row 1, column 1.
                If intColNumber = Cols.Count Then intColNumber = 0
                intColLeft = Cols(intColNumber).Left
                intRowNumber = intX \ Cols.Count
                intRowTop = Rows(intRowNumber).Top

                objCell = New CCell(intX, intColWidth, intRowHeight, intColLeft, intRowTop, intColNumber, intRowNumber)
                Cells.Add(objCell)

                intColNumber = intColNumber + 1
            Next

        Catch ex As Exception

            ' Notify user of any error that occurs
            HandleException(_strModuleName, ex)

        End Try
    End Sub
#End Region

End Class

Public Class CPageCollection
    Inherits CollectionBase

    ' Name of module for error handling
    Private _strModuleName As String = "CPageCollection"

#Region "Add/Remove"
    ' Add a new entry to the Pages collection
    Sub Add(ByVal Page As CPage)
        Try
            List.Add(Page)
        Catch ex As Exception

            ' Notify user of any error that occurs
            HandleException(_strModuleName, ex)

        End Try
    End Sub

    ' Used to remove an item from the collection
    Sub Remove(ByVal index As Integer)
        Try
            ' Make sure we are in the collection first
            If index > Count - 1 Or index < 0 Then
                MessageBox.Show("Index not valid!")
            Else
                List.RemoveAt(index)
                Return
            End If

        Catch ex As Exception

            ' Notify user of any error that occurs
            HandleException(_strModuleName, ex)

        End Try
    End Sub
#End Region

#Region "Subscripts"

    ' Used to return a value of an item in the Pages collection
    Default Public ReadOnly Property Item(ByVal index As Integer) As CPage
        Get
            Try
                Return DirectCast(List(index), CPage)
            Catch ex As Exception

                ' Notify user of any error that occurs
                HandleException(_strModuleName, ex)

                ' Return null reference if not added
                Return Nothing
            End Try
        End Get
    End Property

#End Region

End Class
End Namespace
