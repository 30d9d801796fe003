' Stand-in for the commercial Xceed.Grid library, which cannot be had: a small working grid built on
' Windows Forms with only the members the program calls. This file holds the rows, cells, columns,
' enumerations, event arguments, the licence holder and the cell editor; GridControl.vb holds the
' grid control and GridCollections.vb the collections.
Imports System.ComponentModel
Imports System.Drawing
Imports System.Windows.Forms
Imports Xceed.Grid.Collections

Namespace Xceed.Grid

   ''' <summary>Which scroll bars the grid shows. Vertical and Horizontal choose the bars. With
   ''' AsNeeded a chosen bar appears only while its content does not fit; without it the chosen
   ''' bars are always shown. The program uses 5 (vertical bar when needed) and 6 (horizontal bar
   ''' when needed).</summary>
   <Flags()> _
   Public Enum GridScrollBars
      None = 0
      Vertical = 1
      Horizontal = 2
      AsNeeded = 4
   End Enum

   ''' <summary>How a column places its text inside its cells and its title.</summary>
   Public Enum HorizontalAlignment
      Left = 0
      Center = 1
      Right = 2
   End Enum

   ''' <summary>Holds the licence key the program hands over. Nothing checks it.</summary>
   Public NotInheritable Class Licenser
      Private Shared s_licenseKey As String

      Private Sub New()
      End Sub

      Public Shared Property LicenseKey() As String
         Get
            Return s_licenseKey
         End Get
         Set(ByVal value As String)
            s_licenseKey = value
         End Set
      End Property
   End Class

   ''' <summary>Raised by a cell just before its editor opens. The grid's CurrentCell is already
   ''' the cell.</summary>
   Public Class EnteringEditEventArgs
      Inherits EventArgs
   End Class

   ''' <summary>Raised by a cell when its edit ends. The cell's Value already holds the edited
   ''' text, and the grid's CurrentCell is still the cell.</summary>
   Public Class LeavingEditEventArgs
      Inherits EventArgs
   End Class

   ''' <summary>The strip of row selectors at the left of the data rows. It is 18 pixels wide and
   ''' marks the current row.</summary>
   Public Class RowSelectorPane
      Private ReadOnly m_grid As GridControl
      Private m_visible As Boolean = True

      Friend Sub New(ByVal grid As GridControl)
         m_grid = grid
      End Sub

      Public Property Visible() As Boolean
         Get
            Return m_visible
         End Get
         Set(ByVal value As Boolean)
            m_visible = value
            m_grid.RefreshLayout()
         End Set
      End Property
   End Class

   ''' <summary>One column. Its cells are the cells at position Index in every row's Cells. Columns
   ''' cannot be reordered, so VisibleIndex equals Index.</summary>
   Public Class Column
      Friend m_grid As GridControl
      Friend m_index As Integer = -1
      Private m_title As String = ""
      Private m_width As Integer = 80
      Private m_alignment As HorizontalAlignment = HorizontalAlignment.Left
      Private m_cellEditor As TextBoxBase

      Public Sub New()
      End Sub

      ''' <summary>The title starts as the field name. Every column holds plain values, so the
      ''' data type is not used.</summary>
      Public Sub New(ByVal fieldName As String, ByVal dataType As Type)
         If fieldName IsNot Nothing Then m_title = fieldName
      End Sub

      Public Property Title() As String
         Get
            Return m_title
         End Get
         Set(ByVal value As String)
            m_title = If(value, "")
            If m_grid IsNot Nothing Then m_grid.Invalidate()
         End Set
      End Property

      Public Property Width() As Integer
         Get
            Return m_width
         End Get
         Set(ByVal value As Integer)
            m_width = Math.Max(0, value)
            If m_grid IsNot Nothing Then m_grid.RefreshLayout()
         End Set
      End Property

      Public Property HorizontalAlignment() As HorizontalAlignment
         Get
            Return m_alignment
         End Get
         Set(ByVal value As HorizontalAlignment)
            m_alignment = value
            If m_grid IsNot Nothing Then m_grid.Invalidate()
         End Set
      End Property

      ''' <summary>The text box that edits this column's cells. One editor may serve several
      ''' columns. Without one the grid uses its own borderless TextBox.</summary>
      Public Property CellEditor() As TextBoxBase
         Get
            Return m_cellEditor
         End Get
         Set(ByVal value As TextBoxBase)
            m_cellEditor = value
         End Set
      End Property

      ''' <summary>Position in the grid's Columns, or -1 before the column is added.</summary>
      Public ReadOnly Property Index() As Integer
         Get
            Return m_index
         End Get
      End Property

      Public ReadOnly Property VisibleIndex() As Integer
         Get
            Return m_index
         End Get
      End Property
   End Class

   ''' <summary>One cell of a data row. Value holds any object and is shown with ToString.</summary>
   Public Class DataCell
      Private m_value As Object
      Private m_readOnly As Boolean
      Private m_backColor As Color = Color.Empty
      Friend m_isBeingEdited As Boolean
      Friend m_row As CellRow
      Friend m_column As Column

      Public Event EnteringEdit(ByVal sender As Object, ByVal e As EnteringEditEventArgs)
      Public Event LeavingEdit(ByVal sender As Object, ByVal e As LeavingEditEventArgs)

      Public Sub New()
      End Sub

      Public Property Value() As Object
         Get
            Return m_value
         End Get
         Set(ByVal value As Object)
            m_value = value
            Dim grid As GridControl = Me.Grid
            If grid IsNot Nothing Then grid.OnCellValueSet(Me)
         End Set
      End Property

      ''' <summary>A read-only cell can become current but never opens an editor.</summary>
      Public Property [ReadOnly]() As Boolean
         Get
            Return m_readOnly
         End Get
         Set(ByVal value As Boolean)
            m_readOnly = value
            If value AndAlso m_isBeingEdited Then Grid.EndEdit(False)
         End Set
      End Property

      ''' <summary>The cell's background. Setting Color.Empty goes back to the window colour.</summary>
      Public Property BackColor() As Color
         Get
            If m_backColor.IsEmpty Then Return SystemColors.Window
            Return m_backColor
         End Get
         Set(ByVal value As Color)
            m_backColor = value
            Dim grid As GridControl = Me.Grid
            If grid IsNot Nothing Then grid.OnCellLookChanged(Me)
         End Set
      End Property

      Public ReadOnly Property IsBeingEdited() As Boolean
         Get
            Return m_isBeingEdited
         End Get
      End Property

      ''' <summary>Makes the cell the grid's current cell, ending any other edit, raises EnteringEdit
      ''' and opens the column's editor over the cell with the cell's text. Does nothing for a
      ''' template cell or a cell outside a grid, and opens no editor on a read-only cell.</summary>
      Public Sub EnterEdit()
         Dim grid As GridControl = Me.Grid
         If grid IsNot Nothing Then grid.BeginEdit(Me)
      End Sub

      ''' <summary>The grid that shows this cell; Nothing for template cells.</summary>
      Friend ReadOnly Property Grid() As GridControl
         Get
            If m_row Is Nothing Then Return Nothing
            Return m_row.m_grid
         End Get
      End Property

      Friend ReadOnly Property ParentColumn() As Column
         Get
            Return m_column
         End Get
      End Property

      Friend ReadOnly Property ParentRow() As CellRow
         Get
            Return m_row
         End Get
      End Property

      ''' <summary>Stores a value without telling the grid; used by the grid while editing.</summary>
      Friend Sub StoreValue(ByVal value As Object)
         m_value = value
      End Sub

      ''' <summary>Copy made for a row created from the template. The copy keeps the template
      ''' cell's value, read-only flag, colour and the handlers attached to its events.</summary>
      Friend Function CloneForNewRow() As DataCell
         Dim copy As New DataCell()
         copy.m_value = m_value
         copy.m_readOnly = m_readOnly
         copy.m_backColor = m_backColor
         copy.m_column = m_column
         copy.EnteringEditEvent = EnteringEditEvent
         copy.LeavingEditEvent = LeavingEditEvent
         Return copy
      End Function

      Friend Sub RaiseEnteringEdit()
         RaiseEvent EnteringEdit(Me, New EnteringEditEventArgs())
      End Sub

      Friend Sub RaiseLeavingEdit()
         RaiseEvent LeavingEdit(Me, New LeavingEditEventArgs())
      End Sub
   End Class

   ''' <summary>Any row of the grid.</summary>
   Public MustInherit Class Row
      Implements ISupportInitialize

      Private m_height As Integer = 18
      ''' <summary>The grid showing the row; Nothing for a template row.</summary>
      Friend m_grid As GridControl

      Public Property Height() As Integer
         Get
            Return m_height
         End Get
         Set(ByVal value As Integer)
            m_height = Math.Max(1, value)
            If m_grid IsNot Nothing Then m_grid.RefreshLayout()
         End Set
      End Property

      Private Sub BeginInit() Implements ISupportInitialize.BeginInit
      End Sub

      Private Sub EndInit() Implements ISupportInitialize.EndInit
      End Sub
   End Class

   ''' <summary>A row with one cell per column: Cells(i) belongs to Columns(i).</summary>
   Public MustInherit Class CellRow
      Inherits Row

      Private ReadOnly m_cells As New CellList()

      Public ReadOnly Property Cells() As CellList
         Get
            Return m_cells
         End Get
      End Property

      Friend Sub AddCell(ByVal cell As DataCell)
         cell.m_row = Me
         m_cells.Add(cell)
      End Sub
   End Class

   ''' <summary>A data row. Set as a grid's DataRowTemplate it is the pattern that
   ''' DataRows.AddNew copies.</summary>
   Public Class DataRow
      Inherits CellRow

      Public Sub New()
      End Sub
   End Class

   ''' <summary>The header row that shows the column titles. Columns cannot be reordered, resized,
   ''' sorted or dropped on, so the Allow settings are only kept.</summary>
   Public Class ColumnManagerRow
      Inherits Row

      Private m_allowColumnReorder As Boolean
      Private m_allowColumnResize As Boolean
      Private m_allowSort As Boolean
      Private m_allowDrop As Boolean

      Public Sub New()
      End Sub

      Public Property AllowColumnReorder() As Boolean
         Get
            Return m_allowColumnReorder
         End Get
         Set(ByVal value As Boolean)
            m_allowColumnReorder = value
         End Set
      End Property

      Public Property AllowColumnResize() As Boolean
         Get
            Return m_allowColumnResize
         End Get
         Set(ByVal value As Boolean)
            m_allowColumnResize = value
         End Set
      End Property

      Public Property AllowSort() As Boolean
         Get
            Return m_allowSort
         End Get
         Set(ByVal value As Boolean)
            m_allowSort = value
         End Set
      End Property

      Public Property AllowDrop() As Boolean
         Get
            Return m_allowDrop
         End Get
         Set(ByVal value As Boolean)
            m_allowDrop = value
         End Set
      End Property
   End Class

End Namespace

Namespace Xceed.Grid.Editors

   ''' <summary>A rich text box that can be set as a column's CellEditor. It is laid over one cell at
   ''' a time, so it shows no scroll bars.</summary>
   Public Class GridRichTextBox
      Inherits RichTextBox

      Public Sub New()
         ScrollBars = RichTextBoxScrollBars.None
      End Sub
   End Class

End Namespace
