Namespace WelreNia
''' <summary>
''' A rectangle split into an even grid of rows, columns and cells, all built in the constructor.
''' Unlike CPage it has no header band.
''' </summary>
Public Class CTable

#Region "Properties"
    '-------------------------------------------------------------------
    ' Name:		    CTable
    ' Purpose:	Table class
    '-------------------------------------------------------------------

    Private _strModuleName As String = "CTable"
    Public Property Index() As Integer
    Public Property Width() As Integer
    Public Property Height() As Integer
    Public Property Top() As Integer
    Public Property Left() As Integer
    Public Property Cells() As CCellCollection = New CCellCollection
    Public Property Rows() As CRowCollection = New CRowCollection
    Public Property Cols() As CColCollection = New CColCollection
#End Region

#Region "Constructors"
    ''' <summary>
    ''' Rows come before columns in the argument list, and top comes before left.
    ''' </summary>
    Sub New(ByVal intIndex As Integer, ByVal intRows As Integer, ByVal intCols As Integer, ByVal intTop As Integer, ByVal intLeft As Integer, ByVal intHeight As Integer, ByVal intWidth As Integer)
        Dim intX As Integer
        Dim intY As Integer
        Dim intColNumber As Integer
        Dim intColLeft As Integer
        Dim intColWidth As Integer
        Dim intRowTop As Integer
        Dim intRowHeight As Integer
        Dim objCell As CCell
        Dim objRow As CRow
        Dim objCol As CCol
        Dim intRowNumber As Integer

        ' Zero rows or columns make the size division fail. The Catch reports it and the table
        ' keeps whatever was built up to that point.
        Try
            Index = intIndex
            Top = intTop
            Left = intLeft
            Height = intHeight
            Width = intWidth

            ' Calculate Row size
            intRowHeight = (Height \ intRows)

            ' Calculate Column Size
            intColWidth = (Width \ intCols)

            ' Build Rows
            For intX = 0 To intRows - 1
                ' Sizes are whole-number quotients with the remainder dropped. For example, a 6-row table 301
                ' high gets rows of 50, so the last row ends one unit short of the table bottom.
                intRowTop = Top + intRowHeight * intX
                objRow = New CRow(intX, intRowHeight, intRowTop)
                Rows.Add(objRow)
            Next

            ' Build Columns
            For intX = 0 To intCols - 1
                intColLeft = Left + intColWidth * intX
                objCol = New CCol(intX, intColWidth, intColLeft)
                Cols.Add(objCol)
            Next

            ' Set number of cells total in table
            intY = intRows * intCols

            ' Build the Cells and give each a size and location
            For intX = 0 To intY - 1
                ' Cells are numbered row by row with the same wrap as CPage. For example, in a 6
                ' by 5 card, cell 7 is row 1, column 2.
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

Public Class CTableCollection
    Inherits CollectionBase

    ' Name of module for error handling
    Private _strModuleName As String = "CTableCollection"

#Region "Add/Remove"
    ' Add a new entry to the Tables collection
    Sub Add(ByVal Table As CTable)
        Try
            List.Add(Table)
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

    ' Used to return a value of an item in the Tables collection
    Default Public ReadOnly Property Item(ByVal index As Integer) As CTable
        Get
            Try
                Return DirectCast(List(index), CTable)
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
