' Builds the layout of a page on top of Page: the base constructor first splits the area below the
' header into an equal grid of Cells, then New either places one padded six-by-five Table inside
' every grid cell or a single Table over the first cell, depending on the page type. Tables are
' built only during construction, so later changes to PageType do not rebuild them.
Namespace ZallaLor
Public Class DocumentPage
    Inherits Page
    '----------------------------------------------------------------------------------
    ' Private Variables
    '----------------------------------------------------------------------------------
    Private _strPageType As String = "cardpage"
    '----------------------------------------------------------------------------------
    ' Public Properties
    '----------------------------------------------------------------------------------
    Public Property PageType() As String
        Get
            Return _strPageType
        End Get
        Set(ByVal Value As String)
            ' Setting this after construction leaves Tables as it is; the choice between the two
            ' layouts is made once, in New.
            _strPageType = Value
        End Set
    End Property

    ''' <summary>
    ''' VB runs this field initializer right after MyBase.New returns, so the collection exists
    ''' before either table builder adds to it.
    ''' </summary>
    Private _objTables As New ObjectModel.Collection(Of Table)
    Public ReadOnly Property Tables() As ObjectModel.Collection(Of Table)
        Get
            Return (_objTables)
        End Get
    End Property

    ''' <summary>
    ''' The base constructor runs BuildPage first, so Cells, Rows and Cols are complete before
    ''' either builder reads them; dataColumnItems is used only on the non-card path.
    ''' </summary>
    Public Sub New(ByVal index As Integer, _
                   ByVal pageType As String, _
                   ByVal dataColumnItems As Integer, _
                   ByVal top As Integer, _
                   ByVal left As Integer, _
                   ByVal height As Integer, _
                   ByVal width As Integer, _
                   ByVal pageRows As Integer, _
                   ByVal pageCols As Integer, _
                   ByVal objFont As Font, _
                   ByVal objFontColor As Color, _
                   ByVal objLineColor As Color, _
                   ByVal lineWidth As Single, _
                   ByVal scale As Single, _
                   ByVal headerText As String)

        MyBase.New(index, top, left, height, width, pageRows, pageCols, objFont, objFontColor, objLineColor, lineWidth, scale, headerText)
        Me.PageType = pageType
        ' Only the exact string "cardpage" picks the card layout; any other value, Nothing
        ' included, takes the single-table path.
        If Me.PageType = "cardpage" Then
            BuildCardPageTables()   'Build the necessary tables in the objTables collection.
        Else
            BuildCallPageTable(dataColumnItems)
        End If
    End Sub
    ''' <summary>
    ''' Adds one Table per grid cell in the order of Cells, so Tables(i) lies inside Cells(i) and
    ''' has index i. A cell that is not alone in its row loses CellPadding from its height. It also
    ''' moves down by a share of CellPadding that grows from 0 in the first row to the full padding
    ''' in the last. The outer tables therefore stay on the grid edge while gaps open between
    ''' neighbours, and columns work the same way.
    ''' </summary>
    Private Sub BuildCardPageTables()
        Dim intTableIndex As Integer
        Dim intPaddedTop As Integer
        Dim intPaddedLeft As Integer
        Dim intPaddedHeight As Integer
        Dim intPaddedWidth As Integer
        Dim intNumberOfRows As Integer
        Dim intNumberOfCols As Integer

        For Each objCell As Cell In Cells
            ' With more than four rows or columns no Case matches, so the values left from the
            ' previous cell are reused, or zero for the first cell.
            Select Case Rows.Count
                Case 1
                    intPaddedTop = objCell.Top
                    intPaddedHeight = objCell.Height
                ' Example with CellPadding 25 and cells 200 high: row 0 keeps top T and becomes
                ' 175 high; row 1 starts at T+225 with height 175 and ends at T+400, leaving a gap
                ' of 50.
                Case 2
                    If objCell.RowNumber = 0 Then
                        intPaddedTop = objCell.Top
                        intPaddedHeight = objCell.Height - Me.CellPadding
                    ElseIf objCell.RowNumber = 1 Then
                        intPaddedTop = objCell.Top + Me.CellPadding
                        intPaddedHeight = objCell.Height - Me.CellPadding
                    End If
                Case 3
                    If objCell.RowNumber = 0 Then
                        intPaddedTop = objCell.Top
                        intPaddedHeight = objCell.Height - Me.CellPadding
                    ElseIf objCell.RowNumber = 1 Then
                        ' The Double offset is rounded when it is stored back into the Integer;
                        ' with padding 25 the shift is 12.5, and each gap between the three tables
                        ' is 37.5 before rounding.
                        intPaddedTop = objCell.Top + (Me.CellPadding * 0.5)
                        intPaddedHeight = objCell.Height - Me.CellPadding
                    ElseIf objCell.RowNumber = 2 Then
                        intPaddedTop = objCell.Top + Me.CellPadding
                        intPaddedHeight = objCell.Height - Me.CellPadding
                    End If
                Case 4
                    If objCell.RowNumber = 0 Then
                        intPaddedTop = objCell.Top
                        intPaddedHeight = objCell.Height - Me.CellPadding
                    ElseIf objCell.RowNumber = 1 Then
                        ' 0.33 and 0.66 approximate thirds: padding 25 shifts the four tops by 0,
                        ' 8.25, 16.5 and 25, giving gaps of about 33.
                        intPaddedTop = objCell.Top + (Me.CellPadding * 0.33)
                        intPaddedHeight = objCell.Height - Me.CellPadding
                    ElseIf objCell.RowNumber = 2 Then
                        intPaddedTop = objCell.Top + (Me.CellPadding * 0.66)
                        intPaddedHeight = objCell.Height - Me.CellPadding
                    ElseIf objCell.RowNumber = 3 Then
                        intPaddedTop = objCell.Top + Me.CellPadding
                        intPaddedHeight = objCell.Height - Me.CellPadding
                    End If
            End Select
            Select Case Cols.Count
                Case 1
                    intPaddedLeft = objCell.Left
                    intPaddedWidth = objCell.Width
                Case 2
                    If objCell.ColNumber = 0 Then
                        intPaddedLeft = objCell.Left
                        intPaddedWidth = objCell.Width - Me.CellPadding
                    ElseIf objCell.ColNumber = 1 Then
                        intPaddedLeft = objCell.Left + Me.CellPadding
                        intPaddedWidth = objCell.Width - Me.CellPadding
                    End If
                Case 3
                    If objCell.ColNumber = 0 Then
                        intPaddedLeft = objCell.Left
                        intPaddedWidth = objCell.Width - Me.CellPadding
                    ElseIf objCell.ColNumber = 1 Then
                        intPaddedLeft = objCell.Left + (Me.CellPadding * 0.5)
                        intPaddedWidth = objCell.Width - Me.CellPadding
                    ElseIf objCell.ColNumber = 2 Then
                        intPaddedLeft = objCell.Left + Me.CellPadding
                        intPaddedWidth = objCell.Width - Me.CellPadding
                    End If
                Case 4
                    If objCell.ColNumber = 0 Then
                        intPaddedLeft = objCell.Left
                        intPaddedWidth = objCell.Width - Me.CellPadding
                    ElseIf objCell.ColNumber = 1 Then
                        intPaddedLeft = objCell.Left + (Me.CellPadding * 0.33)
                        intPaddedWidth = objCell.Width - Me.CellPadding
                    ElseIf objCell.ColNumber = 2 Then
                        intPaddedLeft = objCell.Left + (Me.CellPadding * 0.66)
                        intPaddedWidth = objCell.Width - Me.CellPadding
                    ElseIf objCell.ColNumber = 3 Then
                        intPaddedLeft = objCell.Left + Me.CellPadding
                        intPaddedWidth = objCell.Width - Me.CellPadding
                    End If
            End Select

            ' Card tables always have six rows and five columns, whatever the size of the page
            ' grid.
            intNumberOfRows = 6
            intNumberOfCols = 5

            Me.Tables.Add(New Table(intTableIndex, intNumberOfRows, intNumberOfCols, intPaddedTop, intPaddedLeft, intPaddedHeight, intPaddedWidth))
            intTableIndex += 1
        Next objCell
    End Sub
    ''' <summary>
    ''' Builds one table, index 0, over the unpadded bounds of Cells(0); the other grid cells get no
    ''' table.
    ''' </summary>
    Private Sub BuildCallPageTable(ByVal intDataColumnItems As Integer)
        Dim objCell As Cell = Cells(0)
        Dim intNumberOfRows As Integer
        Dim intNumberOfCols As Integer

        Dim intTop As Integer = objCell.Top
        Dim intHeight As Integer = objCell.Height
        Dim intLeft As Integer = objCell.Left
        Dim intWidth As Integer = objCell.Width

        ' Table.New takes rows before columns, and the call below passes intNumberOfCols first, so
        ' the table has intDataColumnItems + 1 rows and five columns; for example, 3 items give 4
        ' by 5.
        intNumberOfRows = 5 '(4 + 1)
        intNumberOfCols = intDataColumnItems + 1 'Add one for the header.

        Me.Tables.Add(New Table(0, intNumberOfCols, intNumberOfRows, intTop, intLeft, intHeight, intWidth))
    End Sub 'BuildCallPageTable
End Class
End Namespace
