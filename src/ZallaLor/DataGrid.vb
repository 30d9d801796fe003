' Edits an activity's question-and-answer data in two grids. A one-row header grid holds the names
' of five data columns, and a second grid holds twenty numbered rows of five Question/Answer
' column pairs. LoadGrid fills both grids from the workspace's active activity, and Done copies
' the cells back through SaveGrid, regenerates the activity and closes the form. Cells can also be
' typed in, cleared, or filled from an imported text or XML word list; imports fill empty pairs
' across a row before moving down. Edits, imports and clearing set a shared dirty flag, so closing
' asks before discarding changes, and the form size is saved to the application settings on close.
Imports System.Xml
Imports Xceed.Grid
Imports Xceed.Grid.Editors
Imports Xceed.Grid.Collections
Imports System.Text
Imports System.IO
Imports ZallaLor.Utilities


Namespace ZallaLor
Public Class DataGrid
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' InitializeComponent must run first because it creates the tool strip buttons whose images
	''' ChangeToolStripIconSizes replaces.
	''' </summary>
	Public Sub New()
		MyBase.New()

		'This call is required by the Windows Form Designer.
		InitializeComponent()
		'Add any initialization after the InitializeComponent() call
		ChangeToolStripIconSizes()

	End Sub

#Region " Declarations "

   ''' <summary>
   ''' Set by leaving a cell edit, by an import and by Clear, and reset only by Done; the Closing
   ''' handler reads it through CheckIsDirty.
   ''' </summary>
   Dim m_isDirty As Boolean

   'Set to true to prevent repping of grids when grid is sized on load    
   Private _formLoading As Boolean = True
   Private _objActivity As Object
   Private _objDataColumns As System.Data.DataColumnCollection

   ''' <summary>
   ''' One editor instance is shared by all ten Question/Answer columns of GridControl2; LoadGrid
   ''' sets its size and 100-character limit.
   ''' </summary>
   Friend WithEvents gridRichTextBox As New GridRichTextBox
   Friend WithEvents gridRow As New DataRow
   Friend WithEvents gridCell As New DataCell
   Friend WithEvents gridColumn As New Column

#End Region

#Region " Public Properties "

   Public Property Activity() As Object
      Get
         Return _objActivity
      End Get
      Set(ByVal Value As Object)
         _objActivity = Value
      End Set
   End Property

   Public ReadOnly Property DataColumns() As System.Data.DataColumnCollection
      Get
         Return _objDataColumns
      End Get
   End Property

#End Region

#Region " Private Methods "

#Region " EditorToolStrip "

   ''' <summary>
   ''' Dispatches on the clicked item's Name, so renaming a button in the designer silently
   ''' disconnects it from its action.
   ''' </summary>
   Private Sub EditorToolStrip_ItemClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles EditorToolStrip.ItemClicked
      Dim stripName As String = e.ClickedItem.Name
      Select Case stripName
         Case Is = "ImportToolStripButton"
            Import()
         Case Is = "ClearToolStripButton"
            Clear()
         Case Is = "DoneToolStripButton"
            Done()
         Case Is = "CancelToolStripButton"
            Cancel()
         Case Is = "HelpToolStripButton"
            ShowHelp()
      End Select
   End Sub

#End Region

#Region " Form Events and Methods "

   ''' <summary>
   ''' Restores the saved size before LoadGrid builds the grids; column widths are not applied here
   ''' because ResizeGrids waits for the first activation.
   ''' </summary>
   Private Sub FDataGrid_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
      GetDialogSettings()
      LoadGrid()
   End Sub

   ''' <summary>
   ''' Reads the size that FDataGrid_Closing writes back, so the editor reopens at its last size,
   ''' centred over its owner.
   ''' </summary>
   Private Sub GetDialogSettings()
      Me.Width = Workspace.AppSettings.EditorSize.Width
      Me.Height = Workspace.AppSettings.EditorSize.Height
      Me.StartPosition = FormStartPosition.CenterParent
   End Sub

   ''' <summary>
   ''' Chooses the 16- or 24-pixel icon set from the application settings and sets the strip's
   ''' scaling size to match.
   ''' </summary>
   Private Sub ChangeToolStripIconSizes()
      Dim UseLargeIcons As Boolean = Workspace.AppSettings.LargeToolStripIcons
      If UseLargeIcons = False Then
         EditorToolStrip.ImageScalingSize = New Size(16, 16)
         ImportToolStripButton.Image = My.Resources.icon_16_import
         ClearToolStripButton.Image = My.Resources.icon_16_clear
         DoneToolStripButton.Image = My.Resources.icon_16_done
         CancelToolStripButton.Image = My.Resources.icon_16_cancel
         HelpToolStripButton.Image = My.Resources.icon_16_help
      Else
         EditorToolStrip.ImageScalingSize = New Size(24, 24)
         ImportToolStripButton.Image = My.Resources.icon_24_import
         ClearToolStripButton.Image = My.Resources.icon_24_clear
         DoneToolStripButton.Image = My.Resources.icon_24_done
         CancelToolStripButton.Image = My.Resources.icon_24_cancel
         HelpToolStripButton.Image = My.Resources.icon_24_help
      End If
   End Sub


   ''' <summary>
   ''' Handles both Activated and Shown; the first of these clears the loading flag so that
   ''' ResizeGrids actually runs, and every later activation recomputes the widths.
   ''' </summary>
   Private Sub FDataGrid_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated, MyBase.Shown
      _formLoading = False
      ResizeGrids()
   End Sub

   ''' <summary>
   ''' Builds the columns and rows of both grids, then copies the active activity's questions,
   ''' answers and column headers into them. Column 0 of each grid is a read-only label column.
   ''' </summary>
   Private Sub LoadGrid()
      GridControl1.RowSelectorPane.Visible = False
      ColumnManagerRow1.AllowColumnReorder = False
      ColumnManagerRow1.AllowColumnResize = False
      ColumnManagerRow1.AllowDrop = False
      ColumnManagerRow1.Height = 18
      ColumnManagerRow2.AllowColumnReorder = False
      ColumnManagerRow2.AllowColumnResize = False
      ColumnManagerRow2.AllowDrop = False
      ColumnManagerRow2.Height = 18
      dataRowTemplate1.Height = 18
      dataRowTemplate2.Height = 18
      ' The header grid gets six columns: the label column plus one column for each of the five
      ' data columns.
      For i As Integer = 0 To 5
         GridControl1.Columns.Add(New Column("Column" & i, GetType(String)))
      Next
      GridControl1.Columns(0).Title = ""
      dataRowTemplate1.Cells(0).ReadOnly = True
      dataRowTemplate1.Cells(0).BackColor = SystemColors.Control
      ' The data grid gets eleven columns: the row-number column plus five Question/Answer pairs,
      ' so data column n uses grid columns 2n+1 and 2n+2.
      For i As Integer = 0 To 10
         GridControl2.Columns.Add(New Column("Column" & i, GetType(String)))
      Next
      dataRowTemplate2.Cells(0).ReadOnly = True
      dataRowTemplate2.Cells(0).BackColor = SystemColors.Control
      GridControl1.Columns(0).Width = 45
      For i As Integer = 1 To 5
         GridControl1.Columns(i).Title = "Column " & i
         GridControl1.Columns(i).HorizontalAlignment = CType(1, Xceed.Grid.HorizontalAlignment)
      Next
      GridControl2.Columns(0).Title = ""
      ' Titles alternate across each pair, giving (1,2), (3,4) up to (9,10).
      For i As Integer = 1 To 10 Step 2
         GridControl2.Columns(i).Title = "Question"
         GridControl2.Columns(i + 1).Title = "Answer"
      Next
      gridRichTextBox.Height = 54
      gridRichTextBox.Width = 150
      gridRichTextBox.MaxLength = 100
      gridRichTextBox.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
      For i As Integer = 1 To 10
         GridControl2.Columns(i).CellEditor = gridRichTextBox
      Next
      ' Shading is set on the row templates, so every row gets it; cell_LeavingEdit reads these
      ' template colours to undo its highlight.
      dataRowTemplate1.Cells(2).BackColor = Color.OldLace
      dataRowTemplate1.Cells(4).BackColor = Color.OldLace
      dataRowTemplate2.Cells(3).BackColor = Color.OldLace
      dataRowTemplate2.Cells(4).BackColor = Color.OldLace
      dataRowTemplate2.Cells(7).BackColor = Color.OldLace
      dataRowTemplate2.Cells(8).BackColor = Color.OldLace
      For i As Integer = 0 To 10
         GridControl2.Columns(i).HorizontalAlignment = CType(1, Xceed.Grid.HorizontalAlignment)
      Next
      ' Handlers are attached to the template cells, so every data row created by AddNew below
      ' carries them.
      For i As Integer = 1 To 10
         AddHandler dataRowTemplate2.Cells(i).EnteringEdit, AddressOf cell_EnteringEdit
         AddHandler dataRowTemplate2.Cells(i).LeavingEdit, AddressOf cell_LeavingEdit
      Next
      For i As Integer = 0 To 1
         GridControl1.DataRows.AddNew()
      Next
      CType(GridControl1.DataRows(0), CellRow).Cells(0).Value = "Header"
      ' Twenty-one rows are added, but only rows 0 to 19 are numbered 1 to 20 in column 0; the
      ' imports also stop after twenty rows.
      For i As Integer = 0 To 20
         GridControl2.DataRows.AddNew()
      Next
      For i As Integer = 0 To 19
         CType(GridControl2.DataRows(i), CellRow).Cells(0).Value = CStr(i + 1)
      Next
      ' Item k of data column n goes to row k, question in column 2n+1 and answer in 2n+2; the
      ' grid has room for five data columns of up to twenty-one items.
      Dim intColumn As Integer = 1
      For Each objColumn As CDataColumn In Workspace.ActiveActivity.DataColumns
         Dim intItem As Integer = 0
         For Each objItem As CDataItem In objColumn.DataItems
            CType(GridControl2.DataRows(intItem), CellRow).Cells(intColumn).Value = objItem.Question
            CType(GridControl2.DataRows(intItem), CellRow).Cells(intColumn + 1).Value = objItem.Answer
            intItem += 1
         Next
         intColumn += 2
      Next
      ' Header cells 1 to 5 take the headers of the first five data columns, so the activity needs
      ' at least five of them.
      For intCounter As Integer = 0 To 4
         CType(GridControl1.DataRows(0), CellRow).Cells(intCounter + 1).Value = Workspace.ActiveActivity.DataColumns(intCounter).ColumnHeader
      Next
   End Sub


#Region " Grid Sizing "

   ''' <summary>
   ''' Splits GridControl1's width into tenths after the 45-pixel label column. Each header column
   ''' spans two tenths, matching the two data columns it sits above.
   ''' </summary>
   Private Sub ResizeGrids()
      If _formLoading = True Then Exit Sub
      GridControl1.Columns(0).Width = 45
      ' For example, a width of 1050 gives (1050-45)\10 = 100, so columns 1 to 4 get 200 each and
      ' column 5 gets 1050-800-45 = 205, absorbing the rounding.
      Dim sngColumnWidth As Integer = (GridControl1.Width - 45) \ 10
      For i As Integer = 1 To 4
         GridControl1.Columns(i).Width = sngColumnWidth * 2
      Next
      Dim sngUpdateWidth As Integer = GridControl1.Width - sngColumnWidth * 8 - 45
      GridControl1.Columns(5).Width = sngUpdateWidth
      ' The data grid uses the same tenth, taken from GridControl1's width, so each
      ' Question/Answer pair lines up under its header column.
      GridControl2.Columns(0).Width = 27
      For i As Integer = 1 To 9
         GridControl2.Columns(i).Width = sngColumnWidth
      Next
      ' The last data column takes what is left after the nine fixed columns and the subtracted
      ' constants; with a width of 1045 that is 1045-900-45-17 = 83.
      sngUpdateWidth = GridControl2.Width - sngColumnWidth * 9 - 45 - 17
      GridControl2.Columns(10).Width = sngUpdateWidth
   End Sub

   Private Sub pnlGridBase_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles pnlGridBase.Resize
      ResizeGrids()
   End Sub

#End Region

#Region " Enter and Leave Edit Events "

   ''' <summary>
   ''' Highlights the cell being edited. It uses the grid's current cell rather than the event
   ''' sender.
   ''' </summary>
   Private Sub cell_EnteringEdit(ByVal sender As Object, ByVal e As EnteringEditEventArgs)
      GridControl2.CurrentCell.BackColor = SystemColors.Highlight
   End Sub

   Private Sub cell_LeavingEdit(ByVal sender As Object, ByVal e As LeavingEditEventArgs)
      ' Restores the colour from the matching template cell, so OldLace shading from LoadGrid
      ' returns, then marks the form dirty.
      GridControl2.CurrentCell.BackColor = dataRowTemplate2.Cells(GridControl2.CurrentColumn.Index).BackColor
	  m_isDirty = True

   End Sub

#End Region

#End Region

#End Region

#Region " Saving "

   ''' <summary>
   ''' Mirrors the mapping in LoadGrid: item k of data column n reads row k, columns 2n+1 and 2n+2.
   ''' Grid rows beyond each column's item count are not read.
   ''' </summary>
   Private Sub SaveGrid()
      Dim intColumn As Integer = 1
      For Each objColumn As CDataColumn In Workspace.ActiveActivity.DataColumns
         Dim intItem As Integer = 0
         For Each objItem As CDataItem In objColumn.DataItems
            ' An empty cell is first given an empty string, so the item receives "" rather than a
            ' null value.
            If CType(GridControl2.DataRows(intItem), CellRow).Cells(intColumn).Value Is Nothing Then
               CType(GridControl2.DataRows(intItem), CellRow).Cells(intColumn).Value = ""
            End If
            If CType(GridControl2.DataRows(intItem), CellRow).Cells(intColumn + 1).Value Is Nothing Then
               CType(GridControl2.DataRows(intItem), CellRow).Cells(intColumn + 1).Value = ""
            End If
            objItem.Question = CStr(CType(GridControl2.DataRows(intItem), CellRow).Cells(intColumn).Value)
            objItem.Answer = CStr(CType(GridControl2.DataRows(intItem), CellRow).Cells(intColumn + 1).Value)
            intItem += 1
         Next
         intColumn += 2
      Next
      ' Writes header cells 1 to 5 back to the first five data columns' headers.
      For intCounter As Integer = 0 To 4
         Workspace.ActiveActivity.DataColumns(intCounter).ColumnHeader = CStr(CType(GridControl1.DataRows(0), CellRow).Cells(intCounter + 1).Value)
      Next
   End Sub

#End Region

#Region " Button Handlers "

   ''' <summary>
   ''' Saves, regenerates and marks the activity dirty before closing. The local flag is cleared
   ''' just before Close so the Closing handler does not ask to discard changes that were just
   ''' saved.
   ''' </summary>
   Private Sub Done()

      SaveGrid()
      Workspace.ActiveActivity.Generate()
      Workspace.MenuUpdate()
      Workspace.ActiveActivity.ActivityIsDirty = True
      m_isDirty = False
      Me.Close()
   End Sub

   ''' <summary>
   ''' Closing goes through FDataGrid_Closing, which asks for confirmation if there are unsaved
   ''' edits.
   ''' </summary>
   Private Sub Cancel()
      Me.Close()
   End Sub

#End Region

#Region " Import "

   ''' <summary>
   ''' Picks the importer from the last three characters of the chosen file name; any other ending
   ''' imports nothing, but the form is still marked dirty once the dialog returns OK.
   ''' </summary>
   Private Sub Import()
      Using objImportDialog As New OpenFileDialog

      objImportDialog.Filter = "Word Lists (.vwl, .txt)|*.txt; *.vwl"

      If objImportDialog.ShowDialog() = DialogResult.OK Then
         Dim strFileName As String = objImportDialog.FileName
         If strFileName IsNot Nothing Then
            ' The extension match ignores case, so a name ending in ".TXT" is imported as text.
            Select Case strFileName.Substring(strFileName.Length - 3).ToLowerInvariant()

               Case Is = "txt"
                  ImportText(strFileName)

               Case Is = "vwl"
                  ImportWordList(strFileName)
            End Select
         End If
         m_isDirty = True
      End If
      End Using
   End Sub

   ''' <summary>
   ''' Imports a pipe-delimited text file. The number of pipes on the first non-empty line selects
   ''' the layout for the whole file, and the lines then fill empty Question/Answer pairs in the
   ''' grid.
   ''' </summary>
   Private Sub ImportText(ByVal strFilepath As String)
      'Open file
      Dim objReader As StreamReader
      Try
         ' Uses the system default encoding unless a byte-order mark says otherwise; an open
         ' failure is reported and nothing is imported.
         objReader = New StreamReader(strFilepath, System.Text.Encoding.Default, True)
      Catch ex As Exception
         MessageBox.Show(ex.Message, Workspace.ApplicationName, MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1, GetMessageBoxOptions)
         Exit Sub
      End Try
      Dim strRecord As String = ""
      Dim strText() As String = Nothing
      Dim intLines As Integer
      Do
         strRecord = objReader.ReadLine()
         'Ignore empty lines
         If strRecord <> "" Then
            ' The array is always one slot longer than the count, so three lines give length 4
            ' with a null last entry; the parsing loops skip that entry.
            ReDim Preserve strText(intLines + 1)
            strText(intLines) = strRecord
            intLines += 1
         End If
      Loop Until strRecord Is Nothing

      objReader.Close()
      'Examine the first line in the array and determine the
      'file format
      Dim strFirstLine As String = ""
      ' An empty file leaves strText null, so the first line is empty, its pipe count is 0, and
      ' the format message is shown.
      If strText IsNot Nothing Then strFirstLine = strText(0)
      Dim chrLetters As Char
      Dim intPipes As Integer
      ' Only the first line is checked, so later lines with a different number of pipes still pass
      ' this test.
      For Each chrLetters In strFirstLine
         If chrLetters = "|" Then
            intPipes += 1
         End If
      Next
      'At this point the file should only have one or three pipes
      If intPipes = 0 Or intPipes = 2 Or intPipes > 3 Then
         MessageBox.Show("Text file is not in a format that can be imported.", "File Import", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, GetMessageBoxOptions)
         Exit Sub
      End If
      Dim intLine As Integer
      Dim chrDelim As Char
      Dim strSpacer As String() = Nothing
      Dim strAnswerSpacer As String() = Nothing
      'if pipes=3...
      If intPipes = 3 Then
         ' Three-pipe layout: field 0 becomes the answer and field 3 the question. A line that
         ' does not split into exactly four fields keeps its answer but gets no question.
         chrDelim = "|"
         ReDim strAnswerSpacer(0 To strText.Length - 1)
         ReDim strSpacer(0 To strText.Length - 1)
         For intIndex As Integer = 0 To strText.Length - 1
            If strText(intIndex) IsNot Nothing Then
               If strText(intIndex).Trim() = String.Empty Then
               Else
                  Dim strBlock() As String = Split(strText(intIndex), chrDelim)
                  strAnswerSpacer(intIndex) = strBlock(0)
                  If strBlock.Length = 4 Then
                     strSpacer(intIndex) = strBlock(3)
                  End If
               End If
            End If
         Next
      End If
      ' One-pipe layout: "cat|A small pet" gives answer "cat" and question "A small pet"; a line
      ' without exactly two fields gets no question.
      If intPipes = 1 Then
         chrDelim = "|"

         ReDim strAnswerSpacer(0 To strText.Length - 1)
         ReDim strSpacer(0 To strText.Length - 1)
         For intIndex As Integer = 0 To strText.Length - 1
            If strText(intIndex) IsNot Nothing Then
               If strText(intIndex).Trim() = String.Empty Then
               Else
                  Dim strBlock() As String = Split(strText(intIndex), chrDelim)
                  strAnswerSpacer(intIndex) = strBlock(0)
                  If strBlock.Length = 2 Then
                     strSpacer(intIndex) = strBlock(1)
                  End If
               End If
            End If
         Next
      End If
      ' Walks the grid's pairs row by row, columns (1,2) to (9,10) and then the next row, offering
      ' line intCounter to each pair.
      Dim CellCount As Integer = 1
      Dim TotalCellLimit As Integer
      Dim intCounter As Integer
      Dim ListCount As Integer
      TotalCellLimit = intLines
      For intCounter = 0 To TotalCellLimit - 1
         ' A pair is filled only if both of its cells are empty; otherwise the counter is stepped
         ' back so the same line is offered to the next pair.
         If CStr(CType(GridControl2.DataRows(ListCount), CellRow).Cells(CellCount).Value) = "" And CStr(CType(GridControl2.DataRows(ListCount), CellRow).Cells(CellCount + 1).Value) = "" Then
            CType(GridControl2.DataRows(ListCount), CellRow).Cells(CellCount).Value = strSpacer(intCounter)
            CType(GridControl2.DataRows(ListCount), CellRow).Cells(CellCount + 1).Value = strAnswerSpacer(intCounter)
         Else : intCounter -= 1
         End If
         CellCount += 2
         intLine = intLine + 2
         If CellCount = 11 Then
            CellCount = 1
            ListCount = ListCount + 1
         End If
         ' intLine grows by 2 for each pair visited, so the import stops after 100 pairs, which
         ' are the twenty numbered rows, even if lines remain.
         If intLine >= 200 Then
            Exit For
         End If
      Next
   End Sub

   ''' <summary>
   ''' Imports an XML word list through a DataSet. Each row's Clue becomes a question and its Word
   ''' an answer, placed into empty pairs with the same row-by-row walk and 100-pair limit as
   ''' ImportText.
   ''' </summary>
   Private Sub ImportWordList(ByVal strFilePath As String)
      Dim intLine As Integer
      Dim CellCount As Integer
      Dim intCounter As Integer
      Dim ListCount As Integer
      Dim objImportDS As New System.Data.DataSet

      objImportDS.Locale = System.Globalization.CultureInfo.CurrentUICulture
      Dim objTable As System.Data.DataTable
      Try
         Dim objSettings As New XmlReaderSettings
         ' DTDs are refused and no resolver is set, so the reader does not process DTDs or fetch
         ' external resources while reading the file.
         objSettings.DtdProcessing = DtdProcessing.Prohibit
         objSettings.XmlResolver = Nothing
         Using objXmlReader As XmlReader = XmlReader.Create(strFilePath, objSettings)
            objImportDS.ReadXml(objXmlReader)
         End Using
         ' A file that produces no tables throws here and is reported by the same message as an
         ' unreadable file.
         objTable = objImportDS.Tables(0)
      Catch ex As Exception
         MessageBox.Show(My.Resources.stringUnableToOpen & " " & strFilePath & "." & vbCrLf & My.Resources.stringItMayBeCorrupt, Workspace.ApplicationName, MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1, GetMessageBoxOptions)
         Exit Sub
      End Try
      ' The table must have exactly four columns named Word, Level, Classification and Clue, in
      ' that order; Level and Classification are not imported.
      If objTable.Columns.Count <> 4 Then
         MessageBox.Show(My.Resources.stringUnableToOpen & " " & strFilePath & "." & vbCrLf & My.Resources.stringItMayBeCorrupt, Workspace.ApplicationName, MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1, GetMessageBoxOptions)
         Exit Sub
      End If
      If Not objTable.Columns(0).ColumnName = "Word" Or Not objTable.Columns(1).ColumnName = "Level" Or Not objTable.Columns(2).ColumnName = "Classification" Or Not objTable.Columns(3).ColumnName = "Clue" Then
         MessageBox.Show(My.Resources.stringUnableToOpen & " " & strFilePath & "." & vbCrLf & My.Resources.stringItMayBeCorrupt, Workspace.ApplicationName, MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1, GetMessageBoxOptions)
         Exit Sub
      End If
      CellCount = 1
      For intCounter = 0 To objTable.Rows.Count - 1
         If CStr(CType(GridControl2.DataRows(ListCount), CellRow).Cells(CellCount).Value) = "" And CStr(CType(GridControl2.DataRows(ListCount), CellRow).Cells(CellCount + 1).Value) = "" Then
            ' Column 3 (Clue) goes to the Question cell and column 0 (Word) to the Answer cell.
            CType(GridControl2.DataRows(ListCount), CellRow).Cells(CellCount).Value = objTable.Rows(intCounter)(3).ToString
            CType(GridControl2.DataRows(ListCount), CellRow).Cells(CellCount + 1).Value = objTable.Rows(intCounter)(0).ToString
         Else : intCounter -= 1
         End If
         CellCount += 2
         intLine = intLine + 2
         If CellCount = 11 Then
            CellCount = 1
            ListCount = ListCount + 1
         End If
         If intLine >= 200 Then
            Exit For
         End If
      Next
   End Sub

#End Region

   ''' <summary>
   ''' Only while a cell is being edited, moves between cells in the grid's sorted row order and
   ''' reopens the editor, so keyboard entry continues from cell to cell.
   ''' </summary>
   Private Sub GridControl2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridControl2.KeyDown
      If GridControl2.CurrentCell.IsBeingEdited Then
         If e.KeyData = Keys.Tab Or e.KeyData = Keys.Right Then
            Dim sorted As ReadOnlyDataRowList = GridControl2.GetSortedDataRows(True)
            Dim row As DataRow = CType(GridControl2.CurrentRow, DataRow)
            Dim i As Integer = sorted.IndexOf(row)
            Dim column As Integer = GridControl2.CurrentColumn.VisibleIndex
            e.Handled = True
            ' Tab or Right moves one visible column to the right; from the last column it goes to
            ' the first editable column of the next row, and from the last row it wraps to the
            ' first row.
            If column < GridControl2.Columns.Count - 1 Then
               GridControl2.CurrentCell = row.Cells(GridControl2.Columns.GetColumnAtVisibleIndex(column + 1).Index)
               GridControl2.CurrentCell.EnterEdit()
            ElseIf i < sorted.Count - 1 Then
               GridControl2.CurrentCell = sorted(i + 1).Cells(GridControl2.Columns.GetColumnAtVisibleIndex(1).Index)
               GridControl2.CurrentCell.EnterEdit()
            Else
               GridControl2.CurrentCell = sorted(0).Cells(GridControl2.Columns.GetColumnAtVisibleIndex(1).Index)
               GridControl2.CurrentCell.EnterEdit()
            End If
         ElseIf e.KeyData = Keys.Shift + Keys.Tab Or e.KeyData = Keys.Left Then
            Dim sorted As ReadOnlyDataRowList = GridControl2.GetSortedDataRows(True)
            Dim row As DataRow = CType(GridControl2.CurrentRow, DataRow)
            Dim i As Integer = sorted.IndexOf(row)
            Dim column As Integer = GridControl2.CurrentColumn.VisibleIndex
            e.Handled = True
            ' Shift+Tab or Left stops at visible column 1; from there it goes to the last column
            ' of the previous row. On the first row the key is marked handled but nothing moves.
            If column > 1 Then
               GridControl2.CurrentCell = row.Cells(GridControl2.Columns.GetColumnAtVisibleIndex(column - 1).Index)
               GridControl2.CurrentCell.EnterEdit()
            ElseIf i > 0 Then
               GridControl2.CurrentCell = sorted(i - 1).Cells(GridControl2.Columns.GetColumnAtVisibleIndex(GridControl2.Columns.Count - 1).Index)
               GridControl2.CurrentCell.EnterEdit()
            End If
         ElseIf e.KeyData = Keys.Up Then
            Dim sorted As ReadOnlyDataRowList = GridControl2.GetSortedDataRows(True)
            Dim row As DataRow = CType(GridControl2.CurrentRow, DataRow)
            Dim i As Integer = sorted.IndexOf(row)
            Dim column As Integer = GridControl2.CurrentColumn.VisibleIndex
            ' Up and Down keep the column; at the top or bottom row the key is left unhandled for
            ' the grid's own processing.
            If i > 0 Then
               GridControl2.CurrentCell = sorted(i - 1).Cells(column)
               GridControl2.CurrentCell.EnterEdit()
               e.Handled = True
            End If
         ElseIf e.KeyData = Keys.Down Then
            Dim sorted As ReadOnlyDataRowList = GridControl2.GetSortedDataRows(True)
            Dim row As DataRow = CType(GridControl2.CurrentRow, DataRow)
            Dim i As Integer = sorted.IndexOf(row)
            Dim column As Integer = GridControl2.CurrentColumn.VisibleIndex
            If i < sorted.Count - 1 Then
               GridControl2.CurrentCell = sorted(i + 1).Cells(column)
               GridControl2.CurrentCell.EnterEdit()
               e.Handled = True
            End If
         End If
      End If

   End Sub

#Region " Closing "

   ''' <summary>
   ''' Cancels closing when the user declines to discard unsaved changes.
   ''' </summary>
   Private Sub FDataGrid_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
      If CheckIsDirty() Then
         e.Cancel = True
      End If

      ' The size is stored even when closing is cancelled, so the settings always hold the latest
      ' size.
      Workspace.AppSettings.EditorSize.Width = Me.Width
      Workspace.AppSettings.EditorSize.Height = Me.Height

   End Sub

   ''' <summary>
   ''' Returns True only when the form is dirty and the user answers No. When the form is not dirty,
   ''' no branch returns a value, so the function yields its default False and closing goes ahead.
   ''' </summary>
   Public Function CheckIsDirty() As Boolean
      If m_isDirty = True Then
         Select Case MessageBox.Show(My.Resources.stringAllChangesWillBeLost, Workspace.ApplicationName, MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, GetMessageBoxOptions)
            Case Is = DialogResult.Yes
               Return False
            Case Is = DialogResult.No
               Return True
         End Select
      End If
   End Function

#End Region

#Region "Show Help"
   ''' <summary>
   ''' Opens the compiled help file in the application's startup folder at the editor topic.
   ''' </summary>
   Private Sub ShowHelp()
      Help.ShowHelp(Me, Application.StartupPath & "\WelreNia.chm", HelpNavigator.Topic, "/html/Content Editor.htm")
   End Sub
#End Region

#Region " Clear "

   ''' <summary>
   ''' Empties every cell except the row-number column in all rows of the data grid; the header grid
   ''' is left unchanged.
   ''' </summary>
   Private Sub Clear()
      For lngRowcounter As Integer = 0 To GridControl2.DataRows.Count - 1
         For lngColumncounter As Integer = 1 To CType(GridControl2.DataRows(lngRowcounter), CellRow).Cells.Count - 1
            CType(GridControl2.DataRows(lngRowcounter), CellRow).Cells(lngColumncounter).Value = String.Empty
         Next
      Next
      m_isDirty = True
   End Sub

#End Region
End Class
End Namespace
