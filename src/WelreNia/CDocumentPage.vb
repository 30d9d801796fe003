' Turns a page's grid into drawable tables. The base CPage constructor runs first and lays out
' Rows, Cols and Cells, and then the page type chooses how Tables is filled. A "cardpage" gets one
' padded 6-by-5 table per grid cell; any other type gets a single table over the first cell.
' CDocumentPageCollection stores the finished pages by position.
Namespace WelreNia
Public Class CDocumentPage
    Inherits CPage

#Region "Properties"
    Private _strModuleName As String = "CDocumentPage"

    ''' <summary>
    ''' The default is always replaced by the constructor argument, and only the exact value
    ''' "cardpage" selects the per-cell card layout.
    ''' </summary>
    Public Property PageType() As String = "cardpage"
    Public Property Tables() As CTableCollection


#End Region

#Region "Constructors"

    ''' <summary>
    ''' Errors are passed to HandleException and not rethrown, so a page is still returned, possibly
    ''' with only some of its tables.
    ''' </summary>
    Sub New(ByVal intIndex As Integer, ByVal strPageType As String, ByVal intDataColumnItems As Integer, ByVal intTop As Integer, ByVal intLeft As Integer, ByVal intHeight As Integer, ByVal intWidth As Integer, ByVal intPageRows As Integer, ByVal intPageCols As Integer, ByVal objFont As Font, ByVal objFontColor As Color, ByVal objLineColor As Color, ByVal sngLineWidth As Single, ByVal sngScale As Single, ByVal strHeaderText As String)
        MyBase.New(intIndex, intTop, intLeft, intHeight, intWidth, intPageRows, intPageCols, objFont, objFontColor, objLineColor, sngLineWidth, sngScale, strHeaderText)

        ' Tables has to exist before either build method runs, because both add to it straight
        ' away.
        Tables = New CTableCollection
        PageType = strPageType

        Try
            If PageType = "cardpage" Then
                BuildCardPageTables()
            Else
                BuildCallPageTable(intDataColumnItems)
            End If

        Catch ex As Exception

            HandleException(_strModuleName, ex)

        End Try
    End Sub
#End Region

#Region "BuildCard Page Tables"
    ''' <summary>
    ''' Makes one table per base cell, in cell order, pulling each table in from its neighbours by
    ''' CellPadding so adjacent cards don't touch.
    ''' </summary>
    Private Sub BuildCardPageTables()
        Dim intRows As Integer
        Dim intCols As Integer
        Dim intTop As Integer
        Dim intLeft As Integer
        Dim intHeight As Integer
        Dim intWidth As Integer
        Dim intIndex As Integer
        Dim objTable As CTable
        Dim objCell As CCell

        Try
            ' Make tables for each page
            For Each objCell In Cells
                ' Outer edges stay on the cell edge and inner edges lose padding. For example,
                ' with 2 rows, CellPadding 25 and a cell at Top 100, Height 200: row 0 gets top
                ' 100 and height 175, and row 1 gets top 125 and height 175. With more than four
                ' rows no case matches, so intTop and intHeight keep the previous cell's values,
                ' or 0 for the first cell.
                Select Case Rows.Count
                    Case 1
                        intTop = objCell.Top
                        intHeight = objCell.Height
                        Exit Select
                    Case 2
                        If objCell.RowNumber = 0 Then
                            intTop = objCell.Top
                            intHeight = objCell.Height - CellPadding
                        ElseIf objCell.RowNumber = 1 Then
                            intTop = objCell.Top + CellPadding
                            intHeight = objCell.Height - CellPadding
                        End If
                        Exit Select
                    Case 3
                        If objCell.RowNumber = 0 Then
                            intTop = objCell.Top
                            intHeight = objCell.Height - CellPadding
                        ElseIf objCell.RowNumber = 1 Then
                            ' The middle row is shifted by half the padding, and the fractional
                            ' sum is rounded when it is stored as an Integer. For example, 100 +
                            ' 12.5 gives 112, because ties round to even.
                            intTop = objCell.Top + (CellPadding * 0.5)
                            intHeight = objCell.Height - CellPadding
                        ElseIf objCell.RowNumber = 2 Then
                            intTop = objCell.Top + CellPadding
                            intHeight = objCell.Height - CellPadding
                        End If
                        Exit Select
                    Case 4
                        If objCell.RowNumber = 0 Then
                            intTop = objCell.Top
                            intHeight = objCell.Height - CellPadding
                        ElseIf objCell.RowNumber = 1 Then
                            ' With four rows the two middle rows are shifted by about a third and
                            ' two thirds of the padding. For example, 25 * 0.33 = 8.25 and 25 *
                            ' 0.66 = 16.5, so a top of 100 becomes 108 and 116.
                            intTop = objCell.Top + (CellPadding * 0.33)
                            intHeight = objCell.Height - CellPadding
                        ElseIf objCell.RowNumber = 2 Then
                            intTop = objCell.Top + (CellPadding * 0.66)
                            intHeight = objCell.Height - CellPadding
                        ElseIf objCell.RowNumber = 3 Then
                            intTop = objCell.Top + CellPadding
                            intHeight = objCell.Height - CellPadding
                        End If
                        Exit Select
                End Select

                ' Column placement follows the same pattern as the rows, working on Left and
                ' Width. Beyond four columns the values again carry over from the previous cell.
                Select Case Cols.Count
                    Case 1
                        intLeft = objCell.Left
                        intWidth = objCell.Width
                        Exit Select
                    Case 2
                        If objCell.ColNumber = 0 Then
                            intLeft = objCell.Left
                            intWidth = objCell.Width - CellPadding
                        ElseIf objCell.ColNumber = 1 Then
                            intLeft = objCell.Left + CellPadding
                            intWidth = objCell.Width - CellPadding
                        End If
                        Exit Select
                    Case 3
                        If objCell.ColNumber = 0 Then
                            intLeft = objCell.Left
                            intWidth = objCell.Width - CellPadding
                        ElseIf objCell.ColNumber = 1 Then
                            intLeft = objCell.Left + (CellPadding * 0.5)
                            intWidth = objCell.Width - CellPadding
                        ElseIf objCell.ColNumber = 2 Then
                            intLeft = objCell.Left + CellPadding
                            intWidth = objCell.Width - CellPadding
                        End If
                        Exit Select
                    Case 4
                        If objCell.ColNumber = 0 Then
                            intLeft = objCell.Left
                            intWidth = objCell.Width - CellPadding
                        ElseIf objCell.ColNumber = 1 Then
                            intLeft = objCell.Left + (CellPadding * 0.33)
                            intWidth = objCell.Width - CellPadding
                        ElseIf objCell.ColNumber = 2 Then
                            intLeft = objCell.Left + (CellPadding * 0.66)
                            intWidth = objCell.Width - CellPadding
                        ElseIf objCell.ColNumber = 3 Then
                            intLeft = objCell.Left + CellPadding
                            intWidth = objCell.Width - CellPadding
                        End If
                        Exit Select
                End Select

                ' Every card table is fixed at 6 by 5, whatever the cell size. Because intIndex
                ' starts at 0, each table's index matches its cell's position.
                intRows = 6
                intCols = 5
                objTable = New CTable(intIndex, intRows, intCols, intTop, intLeft, intHeight, intWidth)
                Tables.Add(objTable)

                intIndex = intIndex + 1
            Next

        Catch ex As Exception

            HandleException(_strModuleName, ex)

        End Try
    End Sub

#End Region

#Region "BuildCall Page Tables"
    ''' <summary>
    ''' A call page takes the rectangle of the first base cell only and puts one table with index 0
    ''' over it.
    ''' </summary>
    Private Sub BuildCallPageTable(ByVal intDataColumnItems As Integer)
        Dim intRows As Integer
        Dim intCols As Integer
        Dim intTop As Integer
        Dim intLeft As Integer
        Dim intHeight As Integer
        Dim intWidth As Integer
        Dim objCell As CCell
        Dim objTable As CTable

        Try
            ' If Cells is empty, the indexer reports the error and returns Nothing. Reading Top
            ' then throws, the catch below handles it, and no table is added.
            objCell = Cells(0)
            intTop = objCell.Top
            intHeight = objCell.Height
            intLeft = objCell.Left
            intWidth = objCell.Width

            intRows = 5
            ' One count comes from the data column items plus one and the other is fixed at 5. The
            ' two are handed to CTable in the order shown.
            intCols = intDataColumnItems + 1

            objTable = New CTable(0, intCols, intRows, intTop, intLeft, intHeight, intWidth)
            Tables.Add(objTable)

        Catch ex As Exception

            HandleException(_strModuleName, ex)

        End Try
    End Sub
#End Region

End Class

''' <summary>
''' Keeps document pages in insertion order and gives zero-based access by position.
''' </summary>
Public Class CDocumentPageCollection
    Inherits CollectionBase

    ' Name of module for error handling
    Private _strModuleName As String = "CDocumentPageCollection"

#Region "Add/Remove"
    ' Add a new entry to the Pages collection
    Sub Add(ByVal Page As CDocumentPage)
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
                ' An out-of-range index only shows a message, so nothing is removed and the caller
                ' gets no exception.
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
    Default Public ReadOnly Property Item(ByVal index As Integer) As CDocumentPage
        Get
            ' An out-of-range index is reported through HandleException and then Nothing is
            ' returned, so callers must check the result before using it.
            Try
                Return DirectCast(List(index), CDocumentPage)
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
