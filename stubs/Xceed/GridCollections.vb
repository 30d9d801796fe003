' Stand-in for the commercial Xceed.Grid library, which cannot be had: a small working grid built on
' Windows Forms with only the members the program calls. This file holds the collections of
' columns, rows and cells.
Imports System.Collections.Generic

Namespace Xceed.Grid.Collections

   ''' <summary>Read access by position to a list of the grid's parts.</summary>
   Public MustInherit Class GridList(Of T)
      Friend ReadOnly m_items As New List(Of T)

      Default Public ReadOnly Property Item(ByVal index As Integer) As T
         Get
            Return m_items(index)
         End Get
      End Property

      Public ReadOnly Property Count() As Integer
         Get
            Return m_items.Count
         End Get
      End Property

      Friend ReadOnly Property Items() As List(Of T)
         Get
            Return m_items
         End Get
      End Property
   End Class

   ''' <summary>The grid's columns, in display order.</summary>
   Public Class ColumnList
      Inherits GridList(Of Column)
      Private ReadOnly m_grid As GridControl

      Friend Sub New(ByVal grid As GridControl)
         m_grid = grid
      End Sub

      ''' <summary>Appends the column and gives the template row and every data row a cell for it.</summary>
      Public Sub Add(ByVal column As Column)
         If column Is Nothing Then Throw New ArgumentNullException("column")
         If column.m_grid IsNot Nothing Then Throw New InvalidOperationException("The column already belongs to a grid.")
         column.m_index = m_items.Count
         column.m_grid = m_grid
         m_items.Add(column)
         m_grid.OnColumnAdded(column)
      End Sub

      Public Function GetColumnAtVisibleIndex(ByVal visibleIndex As Integer) As Column
         For Each column As Column In m_items
            If column.VisibleIndex = visibleIndex Then Return column
         Next
         Return Nothing
      End Function
   End Class

   ''' <summary>Rows fixed at the top of the grid, such as the ColumnManagerRow.</summary>
   Public Class RowList
      Private ReadOnly m_grid As GridControl
      Private ReadOnly m_items As New List(Of Row)

      Friend Sub New(ByVal grid As GridControl)
         m_grid = grid
      End Sub

      Public Sub Add(ByVal row As Row)
         If row Is Nothing Then Throw New ArgumentNullException("row")
         row.m_grid = m_grid
         m_items.Add(row)
         m_grid.RefreshLayout()
      End Sub

      Friend ReadOnly Property Items() As List(Of Row)
         Get
            Return m_items
         End Get
      End Property
   End Class

   ''' <summary>The grid's data rows, in the order they were added.</summary>
   Public Class DataRowList
      Inherits GridList(Of DataRow)
      Private ReadOnly m_grid As GridControl

      Friend Sub New(ByVal grid As GridControl)
         m_grid = grid
      End Sub

      ''' <summary>Appends a row made from the grid's DataRowTemplate and returns it.</summary>
      Public Function AddNew() As DataRow
         Dim row As DataRow = m_grid.CreateRowFromTemplate()
         row.m_grid = m_grid
         m_items.Add(row)
         m_grid.OnDataRowAdded(row)
         Return row
      End Function
   End Class

   ''' <summary>A snapshot of data rows in display order.</summary>
   Public Class ReadOnlyDataRowList
      Inherits GridList(Of DataRow)

      Friend Sub New(ByVal rows As IEnumerable(Of DataRow))
         m_items.AddRange(rows)
      End Sub

      ''' <summary>Position of the row, or -1 when it is not in the list.</summary>
      Public Function IndexOf(ByVal row As DataRow) As Integer
         Return m_items.IndexOf(row)
      End Function
   End Class

   ''' <summary>The cells of one row: Item(i) belongs to the grid's Columns(i).</summary>
   Public Class CellList
      Inherits GridList(Of DataCell)

      Friend Sub New()
      End Sub

      Friend Sub Add(ByVal cell As DataCell)
         m_items.Add(cell)
      End Sub
   End Class

End Namespace
