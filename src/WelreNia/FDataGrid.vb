' Edits the active activity's question-and-answer content in two Xceed grids: a header grid whose
' row 0 holds five column headers, and a 21-row grid of five Question/Answer column pairs. Loading
' copies MStart.Workspace.ActiveActivity's data columns into the grids. Done copies them back with
' SaveGrid, calls Generate and closes, and Import fills empty pairs from text or XML word lists. A
' DotNetBar toolbar built at load sends its button names through DotNetBarManager_ItemClick to
' these actions. A dirty flag, set by cell edits and imports, makes Closing ask before changes are
' discarded, and a loading flag keeps column sizing off until the form first activates.
Imports System.IO
Imports System.ComponentModel
Imports System.Xml
Imports Xceed.Grid
Imports Xceed.Utils
Imports Xceed.Base
Imports Xceed.Grid.Editors
Imports System.Windows.Forms
Imports DevComponents.DotNetBar

Namespace WelreNia
Public Class FDataGrid
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set when an edit leaves a cell or when Import runs, and cleared only by Done. CheckIsDirty
    ''' reads it so Closing can ask before changes are thrown away.
    ''' </summary>
    Private m_blnIsDirty As Boolean
    ''' <summary>
    ''' Stays True until the first Activated event. While it is set, ResizeGrids returns at once, so
    ''' resize events raised during load are ignored.
    ''' </summary>
    Private _blnFormLoading As Boolean = True
    Private _objActivity As Object
    Private _objDataColumns As CDataColumnCollection

    Public Property Activity() As Object
        Get
            Return _objActivity
        End Get
        Set(ByVal Value As Object)
            _objActivity = Value
        End Set
    End Property
    Public Property DataColumns() As CDataColumnCollection
        Get
            Return _objDataColumns
        End Get
        Set(ByVal Value As CDataColumnCollection)
            _objDataColumns = Value
        End Set
    End Property
    ''' <summary>
    ''' Sizes the form from the saved editor size, centres it on the workspace, then fills the grids
    ''' and builds the toolbar. Closing writes the form's final size back into the same EditorSize
    ''' values read here.
    ''' </summary>
    Private Sub FDataGrid_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'center form in workspace
        Me.Width = MStart.Workspace.AppSettings.EditorSize.Width
        Me.Height = MStart.Workspace.AppSettings.EditorSize.Height
        ' Centres on the workspace. For example, a workspace at Left 100 and 1000 wide with a
        ' 600-wide form gives 100 + 500 - 300 = 300. The / operator yields a Double, which is
        ' rounded when it is assigned to the Integer property.
        Me.Left = (MStart.Workspace.Left + (MStart.Workspace.Width / 2)) - (Me.Width / 2)
        Me.Top = (MStart.Workspace.Top + (MStart.Workspace.Height / 2)) - (Me.Height / 2)
        ' LoadGrid must come first. It creates the columns that ResizeGrids later sizes by index.
        LoadGrid()
        TaskBar()
    End Sub
    ''' <summary>
    ''' Runs on every activation, so the columns are fitted again each time the form regains focus,
    ''' not only the first time.
    ''' </summary>
    Private Sub FDataGrid_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        _blnFormLoading = False 'Set this value before the re-size procedure so it will work
        ResizeGrids()
    End Sub
    ''' <summary>
    ''' Builds both grids in code. GridControl1 gets six string columns: a 45-wide label column plus
    ''' five header cells. GridControl2 gets eleven: a read-only row-number column plus five
    ''' Question/Answer pairs. The active activity's items and headers are then copied in. Any
    ''' exception stops loading part-way and goes to MExceptionHandler, leaving whatever was already
    ''' filled.
    ''' </summary>
    Private Sub LoadGrid()
        Dim i As Int32, j As Int32, n As Int32
        Dim objColumns As CDataColumn
        Dim objItem As CDataItem
        Try
            GridControl1.RowSelectorPane.Visible = False   'hide grid row selectors
            ColumnManagerRow1.AllowColumnReorder = False   'do not allow movement of grid columns
            ColumnManagerRow1.AllowColumnResize = False    'do not allow column resizing
            ColumnManagerRow1.AllowDrop = False            'do not allow drag and drop in column headers
            ColumnManagerRow1.Height = 18
            ColumnManagerRow2.AllowColumnReorder = False   'do not allow movement of grid columns
            ColumnManagerRow2.AllowColumnResize = False    'do not allow column resizing
            ColumnManagerRow2.AllowDrop = False            'do not allow drag and drop in column headers
            ColumnManagerRow2.Height = 18
            ' The row templates are styled before any AddNew below, because rows take their cell
            ' settings and handlers from the template when they are added.
            dataRowTemplate1.Height = 18
            dataRowTemplate2.Height = 18
            For i = 0 To 5
                GridControl1.Columns.Add(New Xceed.Grid.Column("Column" & i, GetType(String)))
            Next i
            ' Column 0 of the header grid has no title. In row 0 it shows the word Header as a
            ' read-only label beside the five editable header cells.
            GridControl1.Columns(0).Title = ""
            dataRowTemplate1.Cells(0).ReadOnly = True
            dataRowTemplate1.Cells(0).BackColor = SystemColors.Control
            For i = 0 To 10
                GridControl2.Columns.Add(New Xceed.Grid.Column("Column" & i, GetType(String)))
            Next i
            dataRowTemplate2.Cells(0).ReadOnly = True
            dataRowTemplate2.Cells(0).BackColor = SystemColors.Control
            GridControl1.Columns(0).Width = 45
            For i = 1 To 5
                GridControl1.Columns(i).Title = "Column " & i
                GridControl1.Columns(i).HorizontalAlignment = Xceed.Grid.HorizontalAlignment.Center
            Next
            GridControl2.Columns(0).Title = ""
            ' Odd columns 1, 3, 5, 7 and 9 are questions, and the even column after each is its
            ' answer. LoadGrid, SaveGrid and both import routines all depend on this pairing.
            For i = 1 To 10 Step 2
                GridControl2.Columns(i).Title = "Question"
                GridControl2.Columns(i + 1).Title = "Answer"
            Next
            gridRichTextBox.Height = 54
            gridRichTextBox.Width = 150
            gridRichTextBox.MaxLength = 100
            gridRichTextBox.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
            ' Every Question and Answer cell edits through the one shared rich text box, so its
            ' MaxLength of 100 caps every entry.
            For i = 1 To 10
                GridControl2.Columns(i).CellEditor = gridRichTextBox
            Next
            ' Alternate pairs are shaded: header cells 2 and 4, and grid columns 3-4 and 7-8.
            ' cell_LeavingEdit restores these colours from the template after an edit.
            dataRowTemplate1.Cells(2).BackColor = Color.OldLace
            dataRowTemplate1.Cells(4).BackColor = Color.OldLace
            dataRowTemplate2.Cells(3).BackColor = Color.OldLace
            dataRowTemplate2.Cells(4).BackColor = Color.OldLace
            dataRowTemplate2.Cells(7).BackColor = Color.OldLace
            dataRowTemplate2.Cells(8).BackColor = Color.OldLace

            For i = 0 To 10
                GridControl2.Columns(i).HorizontalAlignment = Xceed.Grid.HorizontalAlignment.Center
            Next
            For i = 1 To 10
                ' The handlers go on template cells 1 to 10, so each added row highlights a cell
                ' while it is edited and marks the form dirty when editing ends. The number column
                ' 0 gets neither handler.
                AddHandler CType(dataRowTemplate2, Xceed.Grid.CellRow).Cells(i).EnteringEdit, AddressOf cell_EnteringEdit
                AddHandler CType(dataRowTemplate2, Xceed.Grid.CellRow).Cells(i).LeavingEdit, AddressOf cell_LeavingEdit
            Next

            ' Two header rows are created, but only row 0 is ever read or written.
            For i = 0 To 1
                GridControl1.DataRows.AddNew()
            Next

            CType(GridControl1.DataRows(0), Xceed.Grid.CellRow).Cells(0).Value = "Header"

            ' GridControl2 gets 21 rows, but only rows 0-19 are numbered 1 to 20 below. The import
            ' routines stop after 100 pairs, which is exactly rows 0-19.
            For i = 0 To 20
                GridControl2.DataRows.AddNew()
            Next

            For i = 0 To 19
                CType(GridControl2.DataRows(i), Xceed.Grid.CellRow).Cells(0).Value = (i + 1).ToString
            Next
            ' n walks the pair columns 1, 3, 5, 7, 9 and j walks the rows. Item j of the first
            ' data column lands in row j, cells 1 and 2; item j of the second lands in cells 3 and
            ' 4, and so on. The grid has room for five data columns of up to 21 items each.
            n = 1
            For Each objColumns In MStart.Workspace.ActiveActivity.DataColumns
                j = 0
                For Each objItem In objColumns.DataItems

                    CType(GridControl2.DataRows(j), Xceed.Grid.CellRow).Cells(n).Value = objItem.Question
                    CType(GridControl2.DataRows(j), Xceed.Grid.CellRow).Cells(n + 1).Value = objItem.Answer

                    j = j + 1
                Next
                n = n + 2
            Next
            ' Exactly five headers are read, DataColumns(0) to (4), into header cells 1 to 5.
            ' SaveGrid writes the same cells back in the same order.
            For i = 0 To 4
                CType(GridControl1.DataRows(0), Xceed.Grid.CellRow).Cells(i + 1).Value = MStart.Workspace.ActiveActivity.DataColumns(i).ColumnHeader
            Next
        Catch objException As Exception
            ' Handle and log errors.
            MExceptionHandler.HandleException(Me.Name, objException)
        Finally
            'Do any class cleanups.
        End Try
    End Sub
    ''' <summary>
    ''' Splits the header grid's width into tenths after its fixed 45-pixel label column. Header
    ''' columns 1-4 get two tenths each and column 5 takes the remainder, so the header grid's
    ''' columns cover its width exactly. The question grid gives each of columns 1-9 one tenth of
    ''' that same header-grid width, and column 10 gets whatever of its own width is left after 9
    ''' tenths, 45 and 17.
    ''' </summary>
    Private Sub ResizeGrids()
        Try
            ' FDataGrid_Activated clears the flag and then calls this, so the first real sizing
            ' happens on activation.
            If _blnFormLoading Then Exit Sub 'Form is loading - wait to resize
            GridControl1.Columns(0).Width = 45
            ' Integer division. For example, a GridControl1 width of 1045 gives (1045 - 45) \ 10 =
            ' 100, so header columns 1-4 are 200 each.
            Dim intColWidth As Int32 = (GridControl1.Width - 45) \ 10
            For intCount As Int32 = 1 To 4
                GridControl1.Columns(intCount).Width = intColWidth * 2
            Next
            ' The remainder absorbs rounding. With width 1045 and intColWidth 100, column 5 gets
            ' 1045 - 800 - 45 = 200, and the six columns sum to 1045.
            Dim intLastgridControl1Col As Int32 = GridControl1.Width - (intColWidth * 8) - 45
            GridControl1.Columns(5).Width = intLastgridControl1Col

            GridControl2.Columns(0).Width = 27
            For intCount As Int32 = 1 To 9
                GridControl2.Columns(intCount).Width = intColWidth
            Next
            ' If GridControl2 is also 1045 wide, column 10 gets 1045 - 900 - 45 - 17 = 83.
            intLastgridControl1Col = (GridControl2.Width - (intColWidth * 9) - 45) - 17
            GridControl2.Columns(10).Width = intLastgridControl1Col
        Catch Ex As Exception
            MExceptionHandler.HandleException(Me.Name, Ex)
        End Try
    End Sub
    ''' <summary>
    ''' Reverses LoadGrid's copy. It walks the active activity's data columns in the same order,
    ''' reads pair i/i+1 of row j into item j's Question and Answer, then copies the five header
    ''' cells into ColumnHeader. Only items that already exist are updated, so text typed into rows
    ''' beyond a column's item count is not stored.
    ''' </summary>
    Private Sub SaveGrid()
        Dim i As Int32, j As Int32
        Dim objColumns As CDataColumn
        Dim objItem As CDataItem
        Try
            i = 1 'Start at second column.
            For Each objColumns In MStart.Workspace.ActiveActivity.DataColumns
                j = 0
                For Each objItem In objColumns.DataItems
                    ' An unset cell is replaced with an empty string first, so Question and Answer
                    ' always receive a String rather than Nothing.
                    If CType(GridControl2.DataRows(j), Xceed.Grid.CellRow).Cells(i).Value = Nothing Then _
                        CType(GridControl2.DataRows(j), Xceed.Grid.CellRow).Cells(i).Value = ""
                    If CType(GridControl2.DataRows(j), Xceed.Grid.CellRow).Cells(i + 1).Value = Nothing Then _
                        CType(GridControl2.DataRows(j), Xceed.Grid.CellRow).Cells(i + 1).Value = ""
                    objItem.Question = CType(CType(GridControl2.DataRows(j), Xceed.Grid.CellRow).Cells(i).Value, String)
                    objItem.Answer = CType(CType(GridControl2.DataRows(j), Xceed.Grid.CellRow).Cells(i + 1).Value, String)
                    j = j + 1
                Next
                i = i + 2
            Next
            For j = 0 To 4
                ' Header cell j+1 maps back to DataColumns(j), matching the order LoadGrid used.
                MStart.Workspace.ActiveActivity.DataColumns(j).ColumnHeader = CType(GridControl1.DataRows(0), Xceed.Grid.CellRow).Cells(j + 1).Value
            Next
        Catch objException As Exception
            ' Handle and log errors.
            MExceptionHandler.HandleException(Me.Name, objException)
        Finally
            'Do any class cleanups.
        End Try
    End Sub
    ''' <summary>
    ''' Commits and closes: saves, regenerates the activity, clears the dirty flag so Closing does
    ''' not prompt, then closes. SaveGrid handles its own exceptions, so Generate still runs after a
    ''' failed save. An exception from Generate skips Close and leaves the form open.
    ''' </summary>
    Private Sub Done()
        Try
            SaveGrid()
            MStart.Workspace.ActiveActivity.Generate()
            m_blnIsDirty = False
            Me.Close()
        Catch objException As Exception
            ' Handle and log errors.
            MExceptionHandler.HandleException(Me.Name, objException)
        Finally
            'Do any class cleanups.
        End Try
    End Sub
    ''' <summary>
    ''' Closes without saving. If edits or an import made the form dirty, the Closing handler asks
    ''' first and may keep the form open.
    ''' </summary>
    Private Sub Cancel()
        Me.Close()
    End Sub
    ''' <summary>
    ''' Panel resizes fit the columns again once loading has finished. Before that, ResizeGrids
    ''' returns at once.
    ''' </summary>
    Private Sub pnlGridBase_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pnlGridBase.Resize
        ResizeGrids()
    End Sub
    'Used to highlight the cell being edited
    Private Sub cell_EnteringEdit(ByVal sender As Object, ByVal e As Xceed.Grid.EnteringEditEventArgs)
        CType(GridControl2.CurrentCell, Xceed.Grid.GridElement).BackColor = SystemColors.Highlight
    End Sub
    ''' <summary>
    ''' Restores the cell's normal colour by copying the template cell of the same column, which
    ''' keeps the OldLace shading on the shaded pairs. It marks the form dirty after any edit, even
    ''' one that changes nothing.
    ''' </summary>
    Private Sub cell_LeavingEdit(ByVal sender As Object, ByVal e As Xceed.Grid.LeavingEditEventArgs)
        CType(GridControl2.CurrentCell, Xceed.Grid.GridElement).BackColor = CType(dataRowTemplate2.Cells(GridControl2.CurrentColumn.Index), Xceed.Grid.GridElement).BackColor
        m_blnIsDirty = True
    End Sub
    ''' <summary>
    ''' Lets the user pick a .txt or .vwl file and passes it to the matching importer by extension.
    ''' </summary>
    Private Sub Import()
        Dim strFilePath As String
        Try
            Using objDialog As New System.Windows.Forms.OpenFileDialog
            objDialog.Filter = "Word Lists (.vwl, .txt)|*.txt; *.vwl"
            If objDialog.ShowDialog() = DialogResult.OK Then
                strFilePath = objDialog.FileName
                If Not strFilePath Is Nothing Then
                    ' The extension is the last three characters, compared without regard to
                    ' case. The form is then marked dirty.
                    Select Case strFilePath.Substring(strFilePath.Length - 3).ToLowerInvariant()
                        ' A name with any other ending matches neither case and imports nothing.
                        Case Is = "txt"
                            ImportText(strFilePath)
                        Case Is = "vwl"
                            ImportWordList(strFilePath)
                    End Select
                End If
            Else
                ' A cancelled dialog returns here without touching the dirty flag. The Using block
                ' still disposes the dialog on this early exit.
                Exit Sub
            End If
            m_blnIsDirty = True
            End Using
        Catch objException As Exception
            ' Handle and log errors.
            MExceptionHandler.HandleException(Me.Name, objException)
        Finally
            'Do any class cleanups.
        End Try
    End Sub
    ''' <summary>
    ''' Reads a pipe-delimited word list. Each non-empty line becomes one entry split into two
    ''' fields, and the entries are written into the first empty pairs of GridControl2, scanning
    ''' left to right and then down. The field layout is chosen once, from the pipe count of the
    ''' first non-empty line, and applied to every line.
    ''' </summary>
    Private Sub ImportText(ByVal strFilepath As String)
        Dim i As Int32, j As Int32, k As Int32, m As Int32, n As Int32, t As Int32, u As Int32
        Dim aChars As Char
        Dim strArray() As String = Nothing
        Dim strAnswerArray() As String = Nothing
        Dim strQuestionArray() As String = Nothing
        Dim strFileName As String
        Dim strFile As String = ""
        Try
            i = 0
            j = 0 'File length.
            Dim objStream As StreamReader
            Try
                ' A missing or unreadable file shows the error text and returns before the grid
                ' changes.
                objStream = New StreamReader(strFilepath)
            Catch E As Exception
                MessageBox.Show(E.Message, MStart.Workspace.ApplicationName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End Try

            'Parse file into rows. Then parse each row into elements.
            Do
                strFile = objStream.ReadLine()
                If strFile <> "" Then
                    ' Each kept line grows the array to j + 2 slots, so one spare slot always
                    ' follows the last line. Blank lines are skipped, and ReadLine returning
                    ' Nothing ends the loop. A file with no non-empty lines leaves strArray as
                    ' Nothing, so reading strArray(0) below raises into the outer Catch.
                    ReDim Preserve strArray(j + 1)
                    strArray(j) = strFile
                    j = j + 1
                End If
            Loop Until strFile Is Nothing
            objStream.Close()

            'Evaluate file format.
            'Determine element delimiter type (currently [,|] supported).
            strFileName = strArray(0) 'Look at first row of file to evaluate proper format
            ' k counts the pipes in the first line. One pipe means two fields, three pipes means
            ' four fields, and zero, two or more than three are refused with a message.
            k = 0
            For Each aChars In strFileName
                If CStr(aChars) = "|" Then k = k + 1
            Next aChars
            If k = 0 Or k = 2 Or k > 3 Then
                MessageBox.Show("Text file is not in a format that can be imported.", "File Import", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            ' Four-field layout: m numbers the fields. Field 0 is kept as the question and field 3
            ' as the answer; fields 1 and 2 are dropped. For example, "cat|x|y|feline" gives cat
            ' and feline.
            If k = 3 Then
                m = 0
                Dim strArray3 As String = ""
                Dim delimiter As Char = "|"
                For i = 0 To j - 1
                    n = 0
                    u = 0
                    ReDim Preserve strQuestionArray(i + 1)
                    ReDim Preserve strAnswerArray(i + 1)
                    m = 0
                    Do
                        strFile = strArray(i)
                        ' n is where the current field starts, and u is the next pipe at or after
                        ' it, or the line length when none is left, so the last field runs to the
                        ' end of the line.
                        u = strFile.IndexOf(delimiter, n)
                        If u = -1 Then u = strFile.Length
                        ' When two delimiters are adjacent (u = n), strArray3 is reset, so an
                        ' empty field stays empty.
                        If u <> n Then strArray3 = strFile.Substring(n, u - n) Else strArray3 = ""
                        If m = 0 Then strQuestionArray(i) = strArray3
                        If m = 3 Then strAnswerArray(i) = strArray3
                        ' Steps past the pipe. The loop ends once n reaches the end, so a line
                        ' that ends in a pipe, or that has fewer fields, leaves the missing
                        ' field's slot as Nothing.
                        n = u + 1
                        m = m + 1
                    Loop While n < strFile.Length

                Next i
            End If
            ' Two-field layout: k is reused as the scan position, since its pipe count was already
            ' tested above, and t numbers the fields. For "dog|canine", the pipe is at 3, so field
            ' 0 is dog and k becomes 4. No pipe follows, so u is 10, field 1 is canine, k becomes
            ' 11 and the loop ends.
            If k = 1 Then
                t = 0
                Dim strArray3 As String = ""
                Dim delimiter As Char = "|"
                For i = 0 To j - 1
                    k = 0
                    u = 0
                    ReDim Preserve strQuestionArray(i + 1)
                    ReDim Preserve strAnswerArray(i + 1)
                    t = 0
                    Do
                        strFile = strArray(i)
                        u = strFile.IndexOf(delimiter, k)
                        If u = -1 Then u = strFile.Length
                        If u <> k Then strArray3 = strFile.Substring(k, u - k) Else strArray3 = ""
                        If t = 0 Then strQuestionArray(i) = strArray3
                        If t = 1 Then strAnswerArray(i) = strArray3
                        k = u + 1
                        t = t + 1
                    Loop While k < strFile.Length

                Next i
            End If
            ' Placement: u is the pair's first column (1, 3, 5, 7, 9), m is the row, and k counts
            ' two cells for each pair visited. k reaching 200 means 100 pairs, all of rows 0-19,
            ' have been visited. Any entries left over are dropped, and row 20 is never filled.
            u = 1
            k = 0
            m = 0
            n = j
            ' A pair counts as empty only when both its cells compare equal to "". An unset cell
            ' holds Nothing, which VB's loose Object comparison also treats as "". An occupied
            ' pair steps i back, so the same entry is tried at the next pair.
            For i = 0 To n - 1
                'Search empty cells for insertion of text
                If CType(GridControl2.DataRows(m), Xceed.Grid.CellRow).Cells(u).Value = "" And _
                    CType(GridControl2.DataRows(m), Xceed.Grid.CellRow).Cells(u + 1).Value = "" Then
                    'Empty cell found; insert text.
                    CType(GridControl2.DataRows(m), Xceed.Grid.CellRow).Cells(u).Value = strAnswerArray(i)
                    CType(GridControl2.DataRows(m), Xceed.Grid.CellRow).Cells(u + 1).Value = strQuestionArray(i)
                Else
                    'Cell is not empty; look for another cell.
                    i = i - 1
                End If
                u = u + 2 'Cycle to next cell.
                k = k + 2
                ' After pair 9-10 the column reaches 11, so the scan wraps to column 1 of the next
                ' row. For example, an entry placed in row 0 columns 9-10 is followed by row 1
                ' columns 1-2.
                If u = 11 Then
                    'Last column reached; reset column counter to 1.
                    u = 1
                    m = m + 1
                End If
                If k >= 200 Then
                    Exit For 'All cells are filled; no more cells are available.
                End If
            Next i

        Catch objException As Exception
            ' Handle and log errors.
            MExceptionHandler.HandleException(Me.Name, objException)
        Finally
            'Do any class cleanups.
        End Try
    End Sub
    ''' <summary>
    ''' Imports an XML word list through a DataSet. The file must load into a first table with
    ''' exactly the columns Word, Level, Classification and Clue, in that order; otherwise the
    ''' corrupt-or-wrong-format message is shown and the grid is left unchanged. Each row's Clue
    ''' goes into the Question column and its Word into the Answer column, using the same empty-pair
    ''' scan and 100-pair limit as ImportText.
    ''' </summary>
    Private Sub ImportWordList(ByVal strFilePath As String)
        Dim i As Int32
        Dim j As Int32
        Dim k As Int32
        Dim m As Int32
        Dim objDS As System.Data.DataSet
        Dim objTable As System.Data.DataTable
        Try
            objDS = New System.Data.DataSet
            Try
                Dim objSettings As New XmlReaderSettings
                ' DTDs are skipped, and with no resolver no external resource is fetched while the
                ' file is read.
                objSettings.DtdProcessing = DtdProcessing.Ignore
                objSettings.XmlResolver = Nothing
                Using objReader As XmlReader = XmlReader.Create(strFilePath, objSettings)
                    objDS.ReadXml(objReader)
                End Using
                ' A file that yields no table makes Tables(0) throw here, which ends in the same
                ' message as a parse failure.
                objTable = objDS.Tables(0)
            Catch E As Exception
                MessageBox.Show("Unable to open " & strFilePath & "." & vbCrLf & _
                                "It may be corrupt or in the wrong format.", MStart.Workspace.ApplicationName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End Try
            If objTable.Columns.Count <> 4 Then
                MessageBox.Show("Unable to open " & strFilePath & "." & vbCrLf & _
                                "It may be corrupt or in the wrong format.", MStart.Workspace.ApplicationName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
            If objTable.Columns(0).ColumnName <> "Word" Or _
                objTable.Columns(1).ColumnName <> "Level" Or _
                objTable.Columns(2).ColumnName <> "Classification" Or _
                objTable.Columns(3).ColumnName <> "Clue" Then
                MessageBox.Show("Unable to open " & strFilePath & "." & vbCrLf & _
                                "It may be corrupt or in the wrong format.", MStart.Workspace.ApplicationName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
            i = 0
            j = 1
            k = 0
            m = 0
            ' Level and Classification must be present but are not imported.
            For i = 0 To objTable.Rows.Count - 1
                If CType(GridControl2.DataRows(m), Xceed.Grid.CellRow).Cells(j).Value = "" And _
                        CType(GridControl2.DataRows(m), Xceed.Grid.CellRow).Cells(j + 1).Value = "" Then
                    'Empty cell found; insert text.
                    CType(GridControl2.DataRows(m), Xceed.Grid.CellRow).Cells(j).Value = objTable.Rows(i)(3).ToString
                    CType(GridControl2.DataRows(m), Xceed.Grid.CellRow).Cells(j + 1).Value = objTable.Rows(i)(0).ToString
                Else
                    'Cell is not empty; look for another cell.
                    i = i - 1
                End If
                j = j + 2 'Cycle to next cell.
                k = k + 2
                If j = 11 Then
                    'Last column reached; reset column counter to 1.
                    j = 1
                    m = m + 1
                End If
                If k >= 200 Then
                    Exit For 'All cells are filled; no more cells are available.
                End If
            Next i
        Catch objException As Exception
            ' Handle and log errors.
            MExceptionHandler.HandleException(Me.Name, objException)
        Finally
            'Do any class cleanups.
        End Try
    End Sub
    ''' <summary>
    ''' While a GridControl2 cell is being edited, this replaces keyboard navigation and keeps the
    ''' cell in edit mode after each move. Tab and Right go to the next column, wrapping to the
    ''' first Question column of the next row, and from the last row back to the first. Shift+Tab
    ''' and Left go back, wrapping to the last column of the previous row. Up and Down stay in the
    ''' column. Left and Right always jump cells here instead of moving the caret.
    ''' </summary>
    Private Sub GridControl2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridControl2.KeyDown
        If GridControl2.CurrentCell.IsBeingEdited Then
            If e.KeyData = Keys.Tab Or e.KeyData = Keys.Right Then
                Dim columnsorter As Xceed.Grid.Collections.ReadOnlyDataRowList = _
                GridControl2.GetSortedDataRows(True)
                Dim currentRow As Xceed.Grid.DataRow = CType(GridControl2.CurrentRow, Xceed.Grid.DataRow)
                Dim Charindex As Integer = columnsorter.IndexOf(currentRow)
                Dim ColIndex As Integer = GridControl2.CurrentColumn.VisibleIndex
                ' Marked handled before moving. Tab and Right always move somewhere, because the
                ' last row wraps to the first.
                e.Handled = True
                If ColIndex < GridControl2.Columns.Count - 1 Then
                    GridControl2.CurrentCell = CType(currentRow, Xceed.Grid.CellRow).Cells(GridControl2.Columns.GetColumnAtVisibleIndex(ColIndex + 1).Index)
                    GridControl2.CurrentCell.EnterEdit()
                Else
                    If Charindex < columnsorter.Count - 1 Then
                        ' Visible index 1 is the first Question column, so the row-number column 0
                        ' is never entered.
                        GridControl2.CurrentCell = CType(columnsorter(Charindex + 1), Xceed.Grid.CellRow).Cells(GridControl2.Columns.GetColumnAtVisibleIndex(1).Index)
                        GridControl2.CurrentCell.EnterEdit()
                    Else
                        'Roll to the beginning of the table.
                        GridControl2.CurrentCell = (CType(columnsorter(0), Xceed.Grid.CellRow)).Cells(GridControl2.Columns.GetColumnAtVisibleIndex(1).Index)
                        GridControl2.CurrentCell.EnterEdit()
                    End If
                End If
            ElseIf e.KeyData = (Keys.Shift Or Keys.Tab) Or e.KeyData = Keys.Left Then
                Dim columnsorter As Xceed.Grid.Collections.ReadOnlyDataRowList = _
                GridControl2.GetSortedDataRows(True)
                Dim currentRow As Xceed.Grid.DataRow = CType(GridControl2.CurrentRow, Xceed.Grid.DataRow)
                Dim Charindex As Integer = columnsorter.IndexOf(currentRow)
                Dim ColIndex As Integer = GridControl2.CurrentColumn.VisibleIndex
                e.Handled = True
                ' Stops at visible index 1 so the number column is skipped. On the first row at
                ' that column, no move is made, but the key is still consumed.
                If ColIndex > 1 Then
                    GridControl2.CurrentCell = (CType(currentRow, Xceed.Grid.CellRow)).Cells(GridControl2.Columns.GetColumnAtVisibleIndex(ColIndex - 1).Index)
                    GridControl2.CurrentCell.EnterEdit()
                Else
                    If Charindex > 0 Then
                        GridControl2.CurrentCell = CType(CType(columnsorter(Charindex - 1), Xceed.Grid.CellRow).Cells(GridControl2.Columns.GetColumnAtVisibleIndex(GridControl2.Columns.Count - 1).Index), Xceed.Grid.Cell)
                        GridControl2.CurrentCell.EnterEdit()
                    End If
                End If
            ElseIf e.KeyData = Keys.Up Then
                Dim columnsorter As Xceed.Grid.Collections.ReadOnlyDataRowList = _
                GridControl2.GetSortedDataRows(True)
                Dim currentRow As Xceed.Grid.DataRow = CType(GridControl2.CurrentRow, Xceed.Grid.DataRow)
                Dim Charindex As Integer = columnsorter.IndexOf(currentRow)
                Dim ColIndex As Integer = GridControl2.CurrentColumn.VisibleIndex
                If Charindex > 0 Then
                    ' The visible index is used directly as the cell index. The two agree because
                    ' LoadGrid turns off column reordering for this grid.
                    GridControl2.CurrentCell = (CType(columnsorter(Charindex - 1), Xceed.Grid.CellRow)).Cells(ColIndex)
                    GridControl2.CurrentCell.EnterEdit()
                    ' Marked handled only when a row exists above, so on the top row the grid's
                    ' own Up handling applies.
                    e.Handled = True
                End If
            ElseIf e.KeyData = Keys.Down Then
                Dim columnsorter As Xceed.Grid.Collections.ReadOnlyDataRowList = _
                GridControl2.GetSortedDataRows(True)
                Dim currentRow As Xceed.Grid.DataRow = CType(GridControl2.CurrentRow, Xceed.Grid.DataRow)
                Dim Charindex As Integer = columnsorter.IndexOf(currentRow)
                Dim ColIndex As Integer = GridControl2.CurrentColumn.VisibleIndex
                ' As with Up, the bottom row leaves Down unhandled so the grid's default behaviour
                ' applies.
                If Charindex < columnsorter.Count - 1 Then
                    GridControl2.CurrentCell = (CType(columnsorter(Charindex + 1), Xceed.Grid.CellRow)).Cells(ColIndex)
                    GridControl2.CurrentCell.EnterEdit()
                    e.Handled = True
                End If
            Else
                Exit Sub
            End If
        Else
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' Cancels the close when the user chooses to keep the changes.
    ''' </summary>
    Private Sub FDataGrid_Closing(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        If CheckIsDirty() Then
            e.Cancel = True
        End If
        ' The size is written back even when the close was cancelled, and FDataGrid_Load reads it
        ' the next time the form opens.
        MStart.Workspace.AppSettings.EditorSize.Width = Me.Width
        MStart.Workspace.AppSettings.EditorSize.Height = Me.Height
    End Sub
    ''' <summary>
    ''' Returns True only when the form is dirty and the user answers No, which Closing uses to
    ''' cancel. A clean form, a Yes answer or an exception all end with the function's default
    ''' False.
    ''' </summary>
    Public Function CheckIsDirty() As Boolean
        Try
            If m_blnIsDirty Then
                Select Case MessageBox.Show("All changes will be lost. Are you sure you want to close this editor?", MStart.Workspace.ApplicationName, MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                    Case DialogResult.Yes
                        Return False
                    Case DialogResult.No
                        Return True
                End Select
            End If
        Catch objException As Exception
            ' Handle and log errors.
            MExceptionHandler.HandleException(Me.Name, objException)
        End Try
    End Function
    Private Sub ShowHelp()
        Try
            ' Opens WelreNia.chm from the application's startup folder at the editor's topic. Any
            ' exception goes to the handler.
            Help.ShowHelp(Me, Application.StartupPath & "\" & "WelreNia.chm", HelpNavigator.Topic, "/html/Content Editor.htm")
        Catch objException As Exception
            ' Handle and log errors.
            MExceptionHandler.HandleException(Me.Name, objException)
        Finally
            'Do any class cleanups.
        End Try
    End Sub
    ''' <summary>
    ''' Empties every cell from column 1 onward in all 21 rows, keeping the row numbers in column 0.
    ''' The header grid is not changed.
    ''' </summary>
    Private Sub Clear()
        Dim i As Int32
        Dim j As Int32
        Try
            i = 0 : j = 0
            For i = 0 To (GridControl2.DataRows.Count - 1)
                For j = 1 To (CType(GridControl2.DataRows(i), Xceed.Grid.CellRow).Cells.Count - 1)
                    CType(GridControl2.DataRows(i), Xceed.Grid.CellRow).Cells(j).Value = String.Empty
                Next
            Next
        Catch objException As Exception
            ' Handle and log errors.
            MExceptionHandler.HandleException(Me.Name, objException)
        Finally
            'Do any class cleanups.
        End Try
    End Sub
#Region "Taskbar"
    ''' <summary>
    ''' Builds one docked toolbar with Import, Clear, Done, Cancel and Help buttons.
    ''' DotNetBarManager_ItemClick matches the button names, not their captions, so renaming a
    ''' button needs the same change in that Select Case.
    ''' </summary>
    Private Sub TaskBar()
        Try
            Dim btnItem As ButtonItem
            Dim objTaskBar As New DevComponents.DotNetBar.Bar("TaskBar")
            ' The bar belongs to DotNetBarManager, whose ItemClick event is handled below.
            DotNetBarManager.Bars.Add(objTaskBar)
            objTaskBar.LayoutType = eLayoutType.Toolbar
            objTaskBar.Style = eDotNetBarStyle.Office2003
            objTaskBar.DockLine = 0
            objTaskBar.CanHide = False
            objTaskBar.CanCustomize = False
            objTaskBar.CustomBar = False
            objTaskBar.GrabHandleStyle = eGrabHandleStyle.None
            objTaskBar.Stretch = True
            objTaskBar.ItemSpacing = 12
            objTaskBar.EqualButtonSize = True
            objTaskBar.DockSide = eDockSide.Top
            'Add buttons to bar

            'Import
            btnItem = New ButtonItem("btnImport")
            btnItem.ButtonStyle = eButtonStyle.ImageAndText
            btnItem.ForeColor = Color.Black
            btnItem.ImageIndex = 0
            btnItem.ImagePosition = eImagePosition.Top
            btnItem.Category = "TaskBar"
            btnItem.Text = "Import"
            btnItem.Tooltip = "Import word lists from .txt and .vwl files."
            objTaskBar.Items.Add(btnItem)
            'Clear
            btnItem = New ButtonItem("btnClear")
            btnItem.ButtonStyle = eButtonStyle.ImageAndText
            btnItem.ForeColor = Color.Black
            btnItem.ImageIndex = 1
            btnItem.ImagePosition = eImagePosition.Top
            btnItem.Category = "TaskBar"
            btnItem.Text = "Clear"
            btnItem.Tooltip = "Clears all items in the grid."
            objTaskBar.Items.Add(btnItem)
            'Done
            btnItem = New ButtonItem("btnDone")
            btnItem.ButtonStyle = eButtonStyle.ImageAndText
            btnItem.ForeColor = Color.Black
            btnItem.ImageIndex = 2
            btnItem.ImagePosition = eImagePosition.Top
            btnItem.Category = "TaskBar"
            btnItem.Text = "Done"
            btnItem.Tooltip = "Applies changes and closes the Editor."
            objTaskBar.Items.Add(btnItem)
            'Cancel
            btnItem = New ButtonItem("btnCancel")
            btnItem.ButtonStyle = eButtonStyle.ImageAndText
            btnItem.ForeColor = Color.Black
            btnItem.ImageIndex = 3
            btnItem.ImagePosition = eImagePosition.Top
            btnItem.Category = "TaskBar"
            btnItem.Text = "Cancel"
            btnItem.Tooltip = "Cancels changes and closes the Editor."
            objTaskBar.Items.Add(btnItem)
            'Help
            btnItem = New ButtonItem("btnHelp")
            btnItem.ButtonStyle = eButtonStyle.ImageAndText
            btnItem.ForeColor = Color.Black
            btnItem.ImageIndex = 4
            btnItem.ImagePosition = eImagePosition.Top
            btnItem.Category = "TaskBar"
            btnItem.Shortcuts.Add(eShortcut.F5)
            btnItem.Text = "Help"
            btnItem.Tooltip = "Shows help for the Editor."
            objTaskBar.Items.Add(btnItem)
        Catch objException As Exception
            ' Handle and log errors.
            MExceptionHandler.HandleException(Me.Name, objException)
        Finally
            'Do any class cleanups.
        End Try
    End Sub
    ''' <summary>
    ''' Dispatches toolbar clicks by the sender item's Name. An item with any other name does
    ''' nothing.
    ''' </summary>
    Private Sub DotNetBarManager_ItemClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DotNetBarManager.ItemClick
        Dim objItem As BaseItem
        Try
            objItem = CType(sender, BaseItem)
            Select Case objItem.Name
                Case "btnImport" : Import()
                Case "btnClear" : Clear()
                Case "btnDone" : Done()
                Case "btnCancel" : Cancel()
                Case "btnHelp" : ShowHelp()
            End Select
        Catch objException As Exception
            ' Handle and log errors.
            MExceptionHandler.HandleException(Me.Name, objException)
        Finally
            'Do any class cleanups.
        End Try
    End Sub
#End Region
End Class
End Namespace
