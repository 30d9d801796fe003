' Stand-in for the commercial Xceed.Grid library, which cannot be had: a small working grid built on
' Windows Forms with only the members the program calls. This file holds the grid control: it
' paints the fixed header rows (column titles), the row selector pane and the data rows itself,
' scrolls with a VScrollBar/HScrollBar, and edits one cell at a time by laying the column's text
' box over it.
Imports System.Collections.Generic
Imports System.ComponentModel
Imports System.Drawing
Imports System.Windows.Forms
Imports Xceed.Grid.Collections

Namespace Xceed.Grid

   ''' <summary>
   ''' A grid of data rows under fixed header rows. Clicking an editable cell, pressing Enter or F2,
   ''' or typing opens its editor; Enter keeps the text, Escape restores the old value. While a cell
   ''' is edited, keys pressed in the editor are raised first as the grid's KeyDown event, and a
   ''' handler that sets e.Handled keeps them from the editor. The edited text is stored in the
   ''' cell's Value as it is typed, so code reading Value mid-edit sees it.
   ''' </summary>
   Public Class GridControl
      Inherits Control
      Implements ISupportInitialize

      Private Const SelectorWidth As Integer = 18

      Private ReadOnly m_columns As ColumnList
      Private ReadOnly m_fixedHeaderRows As RowList
      Private ReadOnly m_dataRows As DataRowList
      Private ReadOnly m_rowSelectorPane As RowSelectorPane
      Private m_template As DataRow

      Private m_currentCell As DataCell
      Private m_editCell As DataCell
      Private m_editor As TextBoxBase
      Private m_editOriginal As Object
      Private m_settingEditorText As Boolean
      Private ReadOnly m_hookedEditors As New List(Of TextBoxBase)
      Private m_defaultEditor As TextBox

      Private ReadOnly m_vBar As New VScrollBar()
      Private ReadOnly m_hBar As New HScrollBar()
      Private m_settingBars As Boolean
      Private m_scrollX As Integer
      Private m_scrollY As Integer
      ''' <summary>Area for rows: inside the border, left of and above the shown bars.</summary>
      Private m_view As Rectangle

      Private m_borderStyle As BorderStyle = BorderStyle.FixedSingle
      Private m_scrollBars As GridScrollBars = GridScrollBars.Vertical Or GridScrollBars.Horizontal Or GridScrollBars.AsNeeded
      Private m_initializing As Boolean

      ' Kept for the designer. SelectionMode.None is the only mode: the grid has a current cell but
      ' no selection, so the selection colours are never painted.
      Private m_selectionMode As SelectionMode = SelectionMode.None
      Private m_selectionBackColor As Color = SystemColors.Highlight
      Private m_selectionForeColor As Color = SystemColors.HighlightText
      Private m_inactiveSelectionBackColor As Color = SystemColors.InactiveCaption
      Private m_inactiveSelectionForeColor As Color = SystemColors.ControlText

      Public Sub New()
         m_columns = New ColumnList(Me)
         m_fixedHeaderRows = New RowList(Me)
         m_dataRows = New DataRowList(Me)
         m_rowSelectorPane = New RowSelectorPane(Me)
         SetStyle(ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or
                  ControlStyles.ResizeRedraw Or ControlStyles.Selectable, True)
         TabStop = True
         ' Shown where no rows or columns reach, instead of the parent's colour.
         BackColor = SystemColors.AppWorkspace
         m_vBar.Visible = False
         m_hBar.Visible = False
         m_vBar.TabStop = False
         m_hBar.TabStop = False
         AddHandler m_vBar.ValueChanged, AddressOf ScrollBar_ValueChanged
         AddHandler m_hBar.ValueChanged, AddressOf ScrollBar_ValueChanged
         Controls.Add(m_vBar)
         Controls.Add(m_hBar)
         Size = New Size(200, 150)
      End Sub

#Region " Public members "

      Public ReadOnly Property Columns() As ColumnList
         Get
            Return m_columns
         End Get
      End Property

      Public ReadOnly Property DataRows() As DataRowList
         Get
            Return m_dataRows
         End Get
      End Property

      Public ReadOnly Property FixedHeaderRows() As RowList
         Get
            Return m_fixedHeaderRows
         End Get
      End Property

      Public ReadOnly Property RowSelectorPane() As RowSelectorPane
         Get
            Return m_rowSelectorPane
         End Get
      End Property

      ''' <summary>The row whose cells DataRows.AddNew copies. Its cells follow the columns: adding a
      ''' column adds a cell to it. It is not shown.</summary>
      Public Property DataRowTemplate() As DataRow
         Get
            Return m_template
         End Get
         Set(ByVal value As DataRow)
            m_template = value
            If value IsNot Nothing Then
               For i As Integer = value.Cells.Count To m_columns.Count - 1
                  value.AddCell(NewCellFor(m_columns(i)))
               Next
            End If
         End Set
      End Property

      ''' <summary>The cell that has the keyboard. Setting it ends the edit of the previous current
      ''' cell (raising its LeavingEdit while it is still current) and scrolls the new one into view.</summary>
      Public Property CurrentCell() As DataCell
         Get
            Return m_currentCell
         End Get
         Set(ByVal value As DataCell)
            If value IsNot Nothing AndAlso value.Grid IsNot Me Then
               Throw New ArgumentException("The cell does not belong to this grid.")
            End If
            If value Is m_currentCell Then Return
            If m_editCell IsNot Nothing Then EndEdit(False)
            m_currentCell = value
            If value IsNot Nothing Then EnsureVisible(value)
            Invalidate()
         End Set
      End Property

      Public ReadOnly Property CurrentColumn() As Column
         Get
            If m_currentCell Is Nothing Then Return Nothing
            Return m_currentCell.ParentColumn
         End Get
      End Property

      Public ReadOnly Property CurrentRow() As Row
         Get
            If m_currentCell Is Nothing Then Return Nothing
            Return m_currentCell.ParentRow
         End Get
      End Property

      ''' <summary>The data rows in display order. The grid neither sorts nor groups, so this is the
      ''' order they were added; the flag (whether to include child rows) changes nothing.</summary>
      Public Function GetSortedDataRows(ByVal recursive As Boolean) As ReadOnlyDataRowList
         Return New ReadOnlyDataRowList(m_dataRows.Items)
      End Function

      Public Property BorderStyle() As BorderStyle
         Get
            Return m_borderStyle
         End Get
         Set(ByVal value As BorderStyle)
            m_borderStyle = value
            RefreshLayout()
         End Set
      End Property

      Public Property ScrollBars() As GridScrollBars
         Get
            Return m_scrollBars
         End Get
         Set(ByVal value As GridScrollBars)
            m_scrollBars = value
            RefreshLayout()
         End Set
      End Property

      Public Property SelectionMode() As SelectionMode
         Get
            Return m_selectionMode
         End Get
         Set(ByVal value As SelectionMode)
            m_selectionMode = value
         End Set
      End Property

      Public Property SelectionBackColor() As Color
         Get
            Return m_selectionBackColor
         End Get
         Set(ByVal value As Color)
            m_selectionBackColor = value
         End Set
      End Property

      Public Property SelectionForeColor() As Color
         Get
            Return m_selectionForeColor
         End Get
         Set(ByVal value As Color)
            m_selectionForeColor = value
         End Set
      End Property

      Public Property InactiveSelectionBackColor() As Color
         Get
            Return m_inactiveSelectionBackColor
         End Get
         Set(ByVal value As Color)
            m_inactiveSelectionBackColor = value
         End Set
      End Property

      Public Property InactiveSelectionForeColor() As Color
         Get
            Return m_inactiveSelectionForeColor
         End Get
         Set(ByVal value As Color)
            m_inactiveSelectionForeColor = value
         End Set
      End Property

      Private Sub BeginInit() Implements ISupportInitialize.BeginInit
         m_initializing = True
      End Sub

      Private Sub EndInit() Implements ISupportInitialize.EndInit
         m_initializing = False
         RefreshLayout()
      End Sub

#End Region

#Region " Rows, columns and cells "

      Private Function NewCellFor(ByVal column As Column) As DataCell
         Dim cell As New DataCell()
         cell.m_column = column
         Return cell
      End Function

      Friend Sub OnColumnAdded(ByVal column As Column)
         If m_template IsNot Nothing Then m_template.AddCell(NewCellFor(column))
         For Each row As DataRow In m_dataRows.Items
            row.AddCell(NewCellFor(column))
         Next
         RefreshLayout()
      End Sub

      Friend Function CreateRowFromTemplate() As DataRow
         Dim row As New DataRow()
         If m_template IsNot Nothing Then
            row.Height = m_template.Height
            For i As Integer = 0 To m_template.Cells.Count - 1
               row.AddCell(m_template.Cells(i).CloneForNewRow())
            Next
         Else
            For i As Integer = 0 To m_columns.Count - 1
               row.AddCell(NewCellFor(m_columns(i)))
            Next
         End If
         Return row
      End Function

      Friend Sub OnDataRowAdded(ByVal row As DataRow)
         ' The first row's first cell becomes current, so there is a current cell from the start.
         If m_currentCell Is Nothing AndAlso row.Cells.Count > 0 Then m_currentCell = row.Cells(0)
         RefreshLayout()
      End Sub

      Friend Sub OnCellValueSet(ByVal cell As DataCell)
         If cell Is m_editCell AndAlso Not m_settingEditorText Then
            m_settingEditorText = True
            Try
               m_editor.Text = ValueText(cell.Value)
            Finally
               m_settingEditorText = False
            End Try
         End If
         Invalidate()
      End Sub

      Friend Sub OnCellLookChanged(ByVal cell As DataCell)
         If cell Is m_editCell Then ApplyEditorColors()
         Invalidate()
      End Sub

      Private Shared Function ValueText(ByVal value As Object) As String
         If value Is Nothing Then Return ""
         Return Convert.ToString(value)
      End Function

      ''' <summary>
      ''' Text colour depends only on how bright the back colour is: white below a brightness of
      ''' 0.45, the window text colour otherwise. The library instead paints a cell's text in that
      ''' cell's ForeColor.
      ''' </summary>
      Private Shared Function TextColorOn(ByVal back As Color) As Color
         If back.GetBrightness() < 0.45F Then Return Color.White
         Return SystemColors.WindowText
      End Function

#End Region

#Region " Editing "

      Friend Sub BeginEdit(ByVal cell As DataCell)
         If cell Is m_editCell Then Return
         CurrentCell = cell
         EnsureVisible(cell)
         If cell.ReadOnly OrElse m_currentCell IsNot cell Then Return
         cell.RaiseEnteringEdit()
         ' A handler may have moved the current cell or started another edit.
         If cell.ReadOnly OrElse m_currentCell IsNot cell OrElse m_editCell IsNot Nothing Then Return

         Dim editor As TextBoxBase = EditorFor(cell.ParentColumn)
         m_editCell = cell
         m_editor = editor
         m_editOriginal = cell.Value
         cell.m_isBeingEdited = True
         If editor.Parent IsNot Me Then Controls.Add(editor)
         m_settingEditorText = True
         Try
            editor.Text = ValueText(cell.Value)
         Finally
            m_settingEditorText = False
         End Try
         ApplyEditorColors()
         PositionEditor()
         editor.Visible = True
         editor.BringToFront()
         If Visible AndAlso IsHandleCreated Then editor.Focus()
         editor.SelectionStart = editor.TextLength
         editor.SelectionLength = 0
         Invalidate()
      End Sub

      ''' <summary>Ends the current edit. The editor's text (or, when cancelled, the value from before
      ''' the edit) is stored in the cell, then the cell raises LeavingEdit and the editor closes.</summary>
      Friend Sub EndEdit(ByVal cancel As Boolean)
         EndEdit(cancel, True)
      End Sub

      ''' <summary>focusGrid: give the focus back to the grid if the editor has it. False when the
      ''' focus is already on its way to another control.</summary>
      Private Sub EndEdit(ByVal cancel As Boolean, ByVal focusGrid As Boolean)
         Dim cell As DataCell = m_editCell
         If cell Is Nothing Then Return
         Dim editor As TextBoxBase = m_editor
         m_editCell = Nothing
         m_editor = Nothing
         If cancel Then
            cell.StoreValue(m_editOriginal)
         ElseIf ValueText(cell.Value) <> editor.Text Then
            cell.StoreValue(editor.Text)
         End If
         Try
            cell.RaiseLeavingEdit()
         Finally
            cell.m_isBeingEdited = False
            m_editOriginal = Nothing
            If focusGrid AndAlso editor.ContainsFocus Then Focus()
            editor.Visible = False
            Invalidate()
         End Try
      End Sub

      Private Function EditorFor(ByVal column As Column) As TextBoxBase
         Dim editor As TextBoxBase = column.CellEditor
         If editor Is Nothing Then
            If m_defaultEditor Is Nothing Then
               m_defaultEditor = New TextBox()
               m_defaultEditor.BorderStyle = BorderStyle.None
               m_defaultEditor.AutoSize = False
               m_defaultEditor.Multiline = False
            End If
            Select Case column.HorizontalAlignment
               Case HorizontalAlignment.Center
                  m_defaultEditor.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
               Case HorizontalAlignment.Right
                  m_defaultEditor.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
               Case Else
                  m_defaultEditor.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
            End Select
            editor = m_defaultEditor
         End If
         If Not m_hookedEditors.Contains(editor) Then
            m_hookedEditors.Add(editor)
            AddHandler editor.TextChanged, AddressOf Editor_TextChanged
            AddHandler editor.Leave, AddressOf Editor_Leave
         End If
         editor.Font = Font
         Return editor
      End Function

      Private Sub ApplyEditorColors()
         If m_editCell Is Nothing Then Return
         m_editor.BackColor = m_editCell.BackColor
         m_editor.ForeColor = TextColorOn(m_editCell.BackColor)
      End Sub

      Private Sub PositionEditor()
         If m_editCell Is Nothing Then Return
         Dim r As Rectangle = CellBounds(m_editCell)
         Dim lineHeight As Integer = Font.Height
         If TypeOf m_editor Is TextBox AndAlso r.Height - 1 > lineHeight Then
            ' The borderless text box is one text line high, centred in the cell.
            m_editor.Bounds = New Rectangle(r.X + 2, r.Y + (r.Height - 1 - lineHeight) \ 2, Math.Max(1, r.Width - 4), lineHeight)
         Else
            m_editor.Bounds = New Rectangle(r.X, r.Y, Math.Max(1, r.Width - 1), Math.Max(1, r.Height - 1))
         End If
      End Sub

      Private Sub Editor_TextChanged(ByVal sender As Object, ByVal e As EventArgs)
         If m_settingEditorText OrElse m_editCell Is Nothing OrElse sender IsNot m_editor Then Return
         m_editCell.StoreValue(m_editor.Text)
      End Sub

      Private Sub Editor_Leave(ByVal sender As Object, ByVal e As EventArgs)
         If m_editCell IsNot Nothing AndAlso sender Is m_editor Then EndEdit(False, False)
      End Sub

#End Region

#Region " Keyboard and mouse "

      ''' <summary>Keys pressed in the editor reach here first. They are raised as the grid's KeyDown;
      ''' a handled key goes no further.</summary>
      Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean
         If m_editCell IsNot Nothing AndAlso m_editor IsNot Nothing AndAlso msg.HWnd <> Handle AndAlso m_editor.ContainsFocus Then
            Dim e As New KeyEventArgs(keyData)
            OnKeyDown(e)
            If e.Handled Then Return True
         End If
         Return MyBase.ProcessCmdKey(msg, keyData)
      End Function

      Protected Overrides Sub OnKeyDown(ByVal e As KeyEventArgs)
         Dim wasEditing As Boolean = m_editCell IsNot Nothing
         MyBase.OnKeyDown(e)
         If e.Handled Then Return
         If wasEditing Then
            If m_editCell Is Nothing Then Return
            Select Case e.KeyData
               Case Keys.Enter
                  EndEdit(False)
                  e.Handled = True
               Case Keys.Escape
                  EndEdit(True)
                  e.Handled = True
               Case Keys.Tab, Keys.Shift Or Keys.Tab
                  ' Keeps the text; the key then moves the focus on as usual.
                  EndEdit(False)
            End Select
         ElseIf m_currentCell IsNot Nothing Then
            Dim rows As List(Of DataRow) = m_dataRows.Items
            Dim rowIndex As Integer = rows.IndexOf(CType(m_currentCell.ParentRow, DataRow))
            Dim columnIndex As Integer = m_currentCell.ParentColumn.Index
            Select Case e.KeyData
               Case Keys.Up
                  If rowIndex > 0 Then CurrentCell = rows(rowIndex - 1).Cells(columnIndex)
                  e.Handled = True
               Case Keys.Down
                  If rowIndex >= 0 AndAlso rowIndex < rows.Count - 1 Then CurrentCell = rows(rowIndex + 1).Cells(columnIndex)
                  e.Handled = True
               Case Keys.Left
                  If columnIndex > 0 Then CurrentCell = m_currentCell.ParentRow.Cells(columnIndex - 1)
                  e.Handled = True
               Case Keys.Right
                  If columnIndex < m_columns.Count - 1 Then CurrentCell = m_currentCell.ParentRow.Cells(columnIndex + 1)
                  e.Handled = True
               Case Keys.Enter, Keys.F2
                  m_currentCell.EnterEdit()
                  e.Handled = True
            End Select
         End If
      End Sub

      ''' <summary>Typing on the grid opens the current cell's editor with the typed character.</summary>
      Protected Overrides Sub OnKeyPress(ByVal e As KeyPressEventArgs)
         MyBase.OnKeyPress(e)
         If e.Handled OrElse m_editCell IsNot Nothing OrElse m_currentCell Is Nothing Then Return
         If Char.IsControl(e.KeyChar) OrElse m_currentCell.ReadOnly Then Return
         m_currentCell.EnterEdit()
         If m_editCell IsNot Nothing Then
            m_editor.Text = e.KeyChar.ToString()
            m_editor.SelectionStart = m_editor.TextLength
            e.Handled = True
         End If
      End Sub

      Protected Overrides Function IsInputKey(ByVal keyData As Keys) As Boolean
         Select Case keyData
            Case Keys.Up, Keys.Down, Keys.Left, Keys.Right, Keys.Enter
               Return True
         End Select
         Return MyBase.IsInputKey(keyData)
      End Function

      Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
         MyBase.OnMouseDown(e)
         If Not Focused AndAlso Not ContainsFocus Then Focus()
         If e.Button <> MouseButtons.Left Then Return
         Dim row As DataRow = Nothing
         Dim column As Column = Nothing
         HitTest(e.Location, row, column)
         If row Is Nothing Then Return
         If column Is Nothing Then
            ' Row selector: same column on the clicked row.
            Dim index As Integer = If(m_currentCell IsNot Nothing, m_currentCell.ParentColumn.Index, 0)
            If index < row.Cells.Count Then CurrentCell = row.Cells(index)
         Else
            Dim cell As DataCell = row.Cells(column.Index)
            CurrentCell = cell
            If Not cell.ReadOnly Then cell.EnterEdit()
         End If
      End Sub

      Protected Overrides Sub OnMouseWheel(ByVal e As MouseEventArgs)
         MyBase.OnMouseWheel(e)
         If m_editCell IsNot Nothing Then EndEdit(False)
         Dim rowHeight As Integer = If(m_dataRows.Count > 0, m_dataRows(0).Height, 18)
         SetScroll(m_scrollX, m_scrollY - Math.Sign(e.Delta) * 3 * rowHeight)
      End Sub

      Protected Overrides Sub OnGotFocus(ByVal e As EventArgs)
         MyBase.OnGotFocus(e)
         If m_currentCell Is Nothing AndAlso m_dataRows.Count > 0 AndAlso m_dataRows(0).Cells.Count > 0 Then
            m_currentCell = m_dataRows(0).Cells(0)
         End If
         Invalidate()
      End Sub

      Protected Overrides Sub OnLostFocus(ByVal e As EventArgs)
         MyBase.OnLostFocus(e)
         Invalidate()
      End Sub

      Private Sub HitTest(ByVal pt As Point, ByRef row As DataRow, ByRef column As Column)
         row = Nothing
         column = Nothing
         Dim dataTop As Integer = m_view.Top + HeaderHeight()
         ' A point on the fixed header rows hits nothing, so clicking a column title neither sorts
         ' nor resizes the columns, unlike the library's ColumnManagerRow.
         If Not m_view.Contains(pt) OrElse pt.Y < dataTop Then Return
         Dim y As Integer = dataTop - m_scrollY
         For Each r As DataRow In m_dataRows.Items
            If pt.Y >= y AndAlso pt.Y < y + r.Height Then
               row = r
               Exit For
            End If
            y += r.Height
         Next
         If row Is Nothing OrElse pt.X < ColumnsLeft() Then Return
         Dim x As Integer = ColumnsLeft() - m_scrollX
         For i As Integer = 0 To m_columns.Count - 1
            If pt.X >= x AndAlso pt.X < x + m_columns(i).Width Then
               column = m_columns(i)
               Return
            End If
            x += m_columns(i).Width
         Next
      End Sub

#End Region

#Region " Layout and scrolling "

      Private Function BorderWidth() As Integer
         Select Case m_borderStyle
            Case BorderStyle.FixedSingle
               Return 1
            Case BorderStyle.Fixed3D
               Return 2
         End Select
         Return 0
      End Function

      Private Function SelectorPaneWidth() As Integer
         Return If(m_rowSelectorPane.Visible, SelectorWidth, 0)
      End Function

      Private Function ColumnsLeft() As Integer
         Return m_view.Left + SelectorPaneWidth()
      End Function

      Private Function HeaderHeight() As Integer
         Dim h As Integer = 0
         For Each r As Row In m_fixedHeaderRows.Items
            h += r.Height
         Next
         Return h
      End Function

      Private Function DataHeight() As Integer
         Dim h As Integer = 0
         For Each r As DataRow In m_dataRows.Items
            h += r.Height
         Next
         Return h
      End Function

      Private Function ColumnsWidth() As Integer
         Dim w As Integer = 0
         For i As Integer = 0 To m_columns.Count - 1
            w += m_columns(i).Width
         Next
         Return w
      End Function

      ''' <summary>Cell rectangle in client coordinates, scrolling included.</summary>
      Private Function CellBounds(ByVal cell As DataCell) As Rectangle
         Dim y As Integer = m_view.Top + HeaderHeight() - m_scrollY
         For Each r As DataRow In m_dataRows.Items
            If r Is cell.ParentRow Then Exit For
            y += r.Height
         Next
         Dim x As Integer = ColumnsLeft() - m_scrollX
         For i As Integer = 0 To cell.ParentColumn.Index - 1
            x += m_columns(i).Width
         Next
         Return New Rectangle(x, y, cell.ParentColumn.Width, cell.ParentRow.Height)
      End Function

      Private Sub EnsureVisible(ByVal cell As DataCell)
         Dim r As Rectangle = CellBounds(cell)
         Dim top As Integer = m_view.Top + HeaderHeight()
         Dim left As Integer = ColumnsLeft()
         Dim sy As Integer = m_scrollY
         Dim sx As Integer = m_scrollX
         If r.Top < top Then
            sy -= top - r.Top
         ElseIf r.Bottom > m_view.Bottom Then
            sy += Math.Min(r.Bottom - m_view.Bottom, r.Top - top)
         End If
         If r.Left < left Then
            sx -= left - r.Left
         ElseIf r.Right > m_view.Right Then
            sx += Math.Min(r.Right - m_view.Right, r.Left - left)
         End If
         SetScroll(sx, sy)
      End Sub

      Private Sub SetScroll(ByVal x As Integer, ByVal y As Integer)
         Dim maxY As Integer = Math.Max(0, DataHeight() - (m_view.Height - HeaderHeight()))
         Dim maxX As Integer = Math.Max(0, ColumnsWidth() - (m_view.Width - SelectorPaneWidth()))
         x = Math.Max(0, Math.Min(x, maxX))
         y = Math.Max(0, Math.Min(y, maxY))
         If x = m_scrollX AndAlso y = m_scrollY Then Return
         m_scrollX = x
         m_scrollY = y
         UpdateBarValues()
         PositionEditor()
         Invalidate()
      End Sub

      Private Sub UpdateBarValues()
         m_settingBars = True
         Try
            If m_vBar.Visible Then m_vBar.Value = Math.Min(m_scrollY, Math.Max(0, m_vBar.Maximum - m_vBar.LargeChange + 1))
            If m_hBar.Visible Then m_hBar.Value = Math.Min(m_scrollX, Math.Max(0, m_hBar.Maximum - m_hBar.LargeChange + 1))
         Finally
            m_settingBars = False
         End Try
      End Sub

      Private Sub ScrollBar_ValueChanged(ByVal sender As Object, ByVal e As EventArgs)
         If m_settingBars Then Return
         If m_editCell IsNot Nothing Then EndEdit(False)
         If sender Is m_vBar Then
            SetScroll(m_scrollX, m_vBar.Value)
         Else
            SetScroll(m_hBar.Value, m_scrollY)
         End If
      End Sub

      ''' <summary>Places the scroll bars, sets their ranges and repaints.</summary>
      Friend Sub RefreshLayout()
         If m_initializing Then Return
         Dim b As Integer = BorderWidth()
         Dim inner As New Rectangle(b, b, Math.Max(0, ClientSize.Width - 2 * b), Math.Max(0, ClientSize.Height - 2 * b))
         Dim vw As Integer = SystemInformation.VerticalScrollBarWidth
         Dim hh As Integer = SystemInformation.HorizontalScrollBarHeight
         Dim contentH As Integer = HeaderHeight() + DataHeight()
         Dim contentW As Integer = SelectorPaneWidth() + ColumnsWidth()
         Dim wantV As Boolean = (m_scrollBars And GridScrollBars.Vertical) <> 0
         Dim wantH As Boolean = (m_scrollBars And GridScrollBars.Horizontal) <> 0
         Dim showV As Boolean = wantV
         Dim showH As Boolean = wantH
         If (m_scrollBars And GridScrollBars.AsNeeded) <> 0 Then
            showV = False
            showH = False
            ' Twice, because one bar can take the room that makes the other necessary.
            For pass As Integer = 1 To 2
               showV = wantV AndAlso contentH > inner.Height - If(showH, hh, 0)
               showH = wantH AndAlso contentW > inner.Width - If(showV, vw, 0)
            Next
         End If
         m_view = New Rectangle(inner.X, inner.Y, Math.Max(0, inner.Width - If(showV, vw, 0)), Math.Max(0, inner.Height - If(showH, hh, 0)))

         m_settingBars = True
         Try
            m_vBar.Visible = showV
            m_hBar.Visible = showH
            If showV Then
               m_vBar.Bounds = New Rectangle(m_view.Right, inner.Top, vw, m_view.Height)
               Dim page As Integer = Math.Max(1, m_view.Height - HeaderHeight())
               m_vBar.Minimum = 0
               m_vBar.Maximum = Math.Max(0, DataHeight() - 1)
               m_vBar.LargeChange = page
               m_vBar.SmallChange = If(m_dataRows.Count > 0, m_dataRows(0).Height, 18)
               m_vBar.Enabled = DataHeight() > page
            End If
            If showH Then
               m_hBar.Bounds = New Rectangle(inner.Left, m_view.Bottom, m_view.Width, hh)
               Dim page As Integer = Math.Max(1, m_view.Width - SelectorPaneWidth())
               m_hBar.Minimum = 0
               m_hBar.Maximum = Math.Max(0, ColumnsWidth() - 1)
               m_hBar.LargeChange = page
               m_hBar.SmallChange = 20
               m_hBar.Enabled = ColumnsWidth() > page
            End If
         Finally
            m_settingBars = False
         End Try

         ' Clamp the scroll position to the new sizes.
         Dim x As Integer = m_scrollX
         Dim y As Integer = m_scrollY
         m_scrollX = -1
         SetScroll(x, y)
         PositionEditor()
         Invalidate()
      End Sub

      Protected Overrides Sub OnResize(ByVal e As EventArgs)
         MyBase.OnResize(e)
         RefreshLayout()
      End Sub

      Protected Overrides Sub OnFontChanged(ByVal e As EventArgs)
         MyBase.OnFontChanged(e)
         RefreshLayout()
      End Sub

#End Region

#Region " Painting "

      Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
         MyBase.OnPaint(e)
         Dim g As Graphics = e.Graphics
         Using back As New SolidBrush(BackColor)
            g.FillRectangle(back, ClientRectangle)
         End Using
         Dim selW As Integer = SelectorPaneWidth()
         Dim headerBottom As Integer = m_view.Top + HeaderHeight()
         Dim colsLeft As Integer = ColumnsLeft()

         Using linePen As New Pen(SystemColors.ControlDark), format As New StringFormat(StringFormatFlags.NoWrap)
            format.LineAlignment = StringAlignment.Center
            format.Trimming = StringTrimming.EllipsisCharacter

            ' Fixed header rows: titles scroll sideways with the columns but not up and down.
            Dim y As Integer = m_view.Top
            For Each r As Row In m_fixedHeaderRows.Items
               If selW > 0 Then PaintSelector(g, linePen, New Rectangle(m_view.Left, y, selW, r.Height), False)
               Dim x As Integer = colsLeft - m_scrollX
               For i As Integer = 0 To m_columns.Count - 1
                  Dim column As Column = m_columns(i)
                  Dim rect As New Rectangle(x, y, column.Width, r.Height)
                  x += column.Width
                  If rect.Width <= 0 OrElse rect.Right <= colsLeft OrElse rect.Left >= m_view.Right Then Continue For
                  g.SetClip(Rectangle.Intersect(Rectangle.FromLTRB(colsLeft, m_view.Top, m_view.Right, headerBottom), rect))
                  g.FillRectangle(SystemBrushes.Control, rect)
                  g.DrawLine(SystemPens.ControlLightLight, rect.Left, rect.Top, rect.Right - 1, rect.Top)
                  g.DrawLine(SystemPens.ControlLightLight, rect.Left, rect.Top, rect.Left, rect.Bottom - 1)
                  g.DrawLine(linePen, rect.Right - 1, rect.Top, rect.Right - 1, rect.Bottom - 1)
                  g.DrawLine(linePen, rect.Left, rect.Bottom - 1, rect.Right - 1, rect.Bottom - 1)
                  If TypeOf r Is ColumnManagerRow Then
                     format.Alignment = ToStringAlignment(column.HorizontalAlignment)
                     g.DrawString(column.Title, Font, SystemBrushes.ControlText, TextRect(rect), format)
                  End If
                  g.ResetClip()
               Next
               y += r.Height
            Next

            ' Data rows, scrolled.
            y = headerBottom - m_scrollY
            For Each r As DataRow In m_dataRows.Items
               If y + r.Height > headerBottom AndAlso y < m_view.Bottom Then
                  If selW > 0 Then
                     g.SetClip(Rectangle.FromLTRB(m_view.Left, headerBottom, colsLeft, m_view.Bottom))
                     PaintSelector(g, linePen, New Rectangle(m_view.Left, y, selW, r.Height), m_currentCell IsNot Nothing AndAlso m_currentCell.ParentRow Is r)
                  End If
                  g.SetClip(Rectangle.FromLTRB(colsLeft, headerBottom, m_view.Right, m_view.Bottom))
                  Dim x As Integer = colsLeft - m_scrollX
                  For i As Integer = 0 To Math.Min(m_columns.Count, r.Cells.Count) - 1
                     Dim column As Column = m_columns(i)
                     Dim cell As DataCell = r.Cells(i)
                     Dim rect As New Rectangle(x, y, column.Width, r.Height)
                     x += column.Width
                     If rect.Width <= 0 OrElse rect.Right <= colsLeft OrElse rect.Left >= m_view.Right Then Continue For
                     Using cellBrush As New SolidBrush(cell.BackColor), textBrush As New SolidBrush(TextColorOn(cell.BackColor))
                        g.FillRectangle(cellBrush, rect)
                        If cell IsNot m_editCell Then
                           format.Alignment = ToStringAlignment(column.HorizontalAlignment)
                           g.DrawString(ValueText(cell.Value), Font, textBrush, TextRect(rect), format)
                        End If
                     End Using
                     g.DrawLine(linePen, rect.Right - 1, rect.Top, rect.Right - 1, rect.Bottom - 1)
                     g.DrawLine(linePen, rect.Left, rect.Bottom - 1, rect.Right - 1, rect.Bottom - 1)
                     If cell Is m_currentCell AndAlso m_editCell Is Nothing AndAlso Focused Then
                        ControlPaint.DrawFocusRectangle(g, New Rectangle(rect.X + 1, rect.Y + 1, rect.Width - 3, rect.Height - 3))
                     End If
                  Next
                  g.ResetClip()
               End If
               y += r.Height
            Next
         End Using

         If m_vBar.Visible AndAlso m_hBar.Visible Then
            g.FillRectangle(SystemBrushes.Control, New Rectangle(m_vBar.Left, m_hBar.Top, m_vBar.Width, m_hBar.Height))
         End If
         Select Case m_borderStyle
            Case BorderStyle.FixedSingle
               ControlPaint.DrawBorder(g, ClientRectangle, SystemColors.ControlDarkDark, ButtonBorderStyle.Solid)
            Case BorderStyle.Fixed3D
               ControlPaint.DrawBorder3D(g, ClientRectangle, Border3DStyle.Sunken)
         End Select
      End Sub

      Private Sub PaintSelector(ByVal g As Graphics, ByVal linePen As Pen, ByVal rect As Rectangle, ByVal current As Boolean)
         g.FillRectangle(SystemBrushes.Control, rect)
         g.DrawLine(linePen, rect.Right - 1, rect.Top, rect.Right - 1, rect.Bottom - 1)
         g.DrawLine(linePen, rect.Left, rect.Bottom - 1, rect.Right - 1, rect.Bottom - 1)
         If current Then
            Dim cx As Integer = rect.Left + rect.Width \ 2
            Dim cy As Integer = rect.Top + rect.Height \ 2
            g.FillPolygon(SystemBrushes.ControlText, New Point() {New Point(cx - 2, cy - 4), New Point(cx + 2, cy), New Point(cx - 2, cy + 4)})
         End If
      End Sub

      Private Shared Function TextRect(ByVal rect As Rectangle) As RectangleF
         Return New RectangleF(rect.X + 2, rect.Y, Math.Max(0, rect.Width - 4), rect.Height)
      End Function

      Private Shared Function ToStringAlignment(ByVal alignment As HorizontalAlignment) As StringAlignment
         Select Case alignment
            Case HorizontalAlignment.Center
               Return StringAlignment.Center
            Case HorizontalAlignment.Right
               Return StringAlignment.Far
         End Select
         Return StringAlignment.Near
      End Function

#End Region

      Protected Overrides Sub Dispose(ByVal disposing As Boolean)
         If disposing AndAlso m_defaultEditor IsNot Nothing Then
            m_defaultEditor.Dispose()
            m_defaultEditor = Nothing
         End If
         MyBase.Dispose(disposing)
      End Sub

   End Class

End Namespace
