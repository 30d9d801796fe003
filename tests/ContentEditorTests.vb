Imports System.Reflection
Imports Xceed.Grid
Imports ContentEditor = ZallaLor.DataGrid

''' <summary>The content editor that Edit Content opens on Custom and Edit tabs.</summary>
Public Class ContentEditorTests

    ''' <summary>
    ''' Clicks Edit Content and hands the open editor to the action, which must close it. The action
    ''' runs from the editor's message loop, so the dialogs it opens are answered meanwhile.
    ''' </summary>
    Private Shared Sub EditContent(ByVal button As Button, ByVal action As Action(Of ContentEditor))
        ' BeginInvoke posts the action onto the dialog's message queue, so the action runs on the
        ' dialog's thread after the current call returns. The cast throws if the dialog is not the
        ' content editor.
        Ui.Act(Sub(dialog) dialog.BeginInvoke(New MethodInvoker(Sub() action(CType(dialog, ContentEditor)))))
        ' The handler is set up before the click, because the click is what opens the editor.
        Ui.Run(Sub() button.PerformClick())
    End Sub

    ''' <summary>A new Custom tab, opened as File > New Custom Activity opens it.</summary>
    Private Shared Function NewCustom() As CustomActivity
        Dim objWorkspace As Workspace = Ui.Workspace()
        ' The cast throws if the menu click left something other than a Custom activity active.
        Ui.Run(Sub() objWorkspace.NewCustomToolStripMenuItem.PerformClick())
        Return CType(objWorkspace.ActiveActivity, CustomActivity)
    End Function

    ''' <summary>GridControl1 holds the headers, GridControl2 the questions and answers.</summary>
    Private Shared Function Grid(ByVal editor As ContentEditor, ByVal name As String) As GridControl
        ' The grids are non-public instance properties. A wrong name makes GetProperty return
        ' Nothing, and GetValue then throws.
        Return CType(editor.GetType().GetProperty(name, BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(editor, Nothing), GridControl)
    End Function

    Private Shared Function Text(ByVal objGrid As GridControl, ByVal row As Integer, ByVal column As Integer) As String
        ' CStr keeps a Nothing value as Nothing, which the import test relies on for a cell no
        ' file filled.
        Return CStr(objGrid.DataRows(row).Cells(column).Value)
    End Function

    ''' <summary>Clicks the cell and types the text into its editor.</summary>
    Private Shared Sub Type(ByVal objGrid As GridControl, ByVal row As Integer, ByVal column As Integer, ByVal value As String)
        ' EnterEdit opens the cell's editor, which TypeHere finds among the grid's child controls.
        objGrid.DataRows(row).Cells(column).EnterEdit()
        TypeHere(objGrid, value)
    End Sub

    Private Shared Sub TypeHere(ByVal objGrid As GridControl, ByVal value As String)
        ' Only the visible text box is written, and First throws if no cell editor is showing.
        objGrid.Controls.OfType(Of TextBoxBase)().First(Function(box) box.Visible).Text = value
    End Sub

    ''' <summary>A key pressed in the cell editor, which passes it to the grid.</summary>
    Private Shared Sub Press(ByVal objGrid As GridControl, ByVal key As Keys)
        ' OnKeyDown is protected on Control; invoking Control's method on the grid still reaches
        ' the grid's own override, since the call is virtual.
        GetType(Control).GetMethod("OnKeyDown", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(objGrid, New Object() {New KeyEventArgs(key)})
    End Sub

    ''' <summary>A click on a button of the editor's tool strip.</summary>
    Private Shared Sub Click(ByVal editor As ContentEditor, ByVal button As ToolStripItem)
        ' The tool strip's click handler is called with the strip as sender and event args naming
        ' the button, as a real click would pass them.
        Ui.CallPrivate(editor, "EditorToolStrip_ItemClicked", editor.EditorToolStrip, New ToolStripItemClickedEventArgs(button))
    End Sub

    Private Shared Function TempFile(ByVal extension As String, ByVal contents As String) As String
        ' The GUID in "N" form gives each file a unique name, so files from different tests never
        ' collide.
        Dim filePath As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") & extension)
        File.WriteAllText(filePath, contents)
        Return filePath
    End Function

    ''' <summary>Types ten items into column 1 and a header, presses Done, and checks the pages.</summary>
    Private Shared Sub TypeItemsAndDone(ByVal objActivity As Activity, ByVal button As Button, ByVal word As String)
        Dim objWorkspace As Workspace = Ui.Workspace()
        Ui.Run(Sub() objWorkspace.CallSheetsToolStripMenuItem.PerformClick())
        EditContent(button, Sub(editor)
                                Dim items As GridControl = Grid(editor, "GridControl2")
                                ' Rows 0 to 9 are filled; for example, row 3 gets question word &
                                ' "3" and answer "3".
                                For row As Integer = 0 To 9
                                    ' Tab moves from the question to its answer.
                                    Type(items, row, 1, word & row)
                                    Press(items, Keys.Tab)
                                    TypeHere(items, CStr(row))
                                Next
                                ' Enter follows the last answer, as it follows the header below,
                                ' before Done is clicked.
                                Press(items, Keys.Enter)
                                Type(Grid(editor, "GridControl1"), 0, 1, word)
                                Press(Grid(editor, "GridControl1"), Keys.Enter)
                                Click(editor, editor.DoneToolStripButton)
                            End Sub)

        Assert.True(objActivity.ActivityIsDirty)
        ' The new pages are shown from the first card sheet, and the menus say so.
        Assert.Equal(0, objActivity.Document.CurrentPage)
        Assert.True(objWorkspace.CardSheetsToolStripMenuItem.Checked)
        Assert.Equal("Page 1 of " & objActivity.Document.Pages.Count, objWorkspace.ToolStripStatusLabelPage.Text)
        Assert.Equal(word, objActivity.DataColumns(0).ColumnHeader)
        Assert.Equal(word & "3", objActivity.DataColumns(0).DataItems(3).Question)
        Assert.Equal("3", objActivity.DataColumns(0).DataItems(3).Answer)
        ' Item 10 stays empty because only rows 0 to 9 were typed.
        Assert.Equal("", objActivity.DataColumns(0).DataItems(10).Question)
        ' ShowAnswersOnCards decides which of question and answer goes on the cards and which on
        ' the call sheet, so both patterns below depend on it.
        Dim showAnswers As Boolean = objActivity.Document.ShowAnswersOnCards
        Dim callCells As New List(Of String)
        For Each page As DocumentPage In objActivity.Document.Pages
            ' Every page type carries the header in the first cell of its first table.
            Assert.Equal(word, page.Tables(0).Cells(0).Text)
            If page.PageType = "callpage" Then
                ' With Step 5 from cell 5, the loop reads the first cell of each body row: cells
                ' 5, 10, 15 and so on.
                For i As Integer = 5 To page.Tables(0).Cells.Count - 1 Step 5
                    callCells.Add(page.Tables(0).Cells(i).Text)
                Next
            End If
        Next
        Dim cards As List(Of String) = ActivityTreeTests.CardColumns(objActivity)(0)
        Assert.NotEmpty(cards)
        ' With answers on cards, a card cell reads "3"; otherwise it reads, for example, "Sums3".
        Assert.All(cards, Sub(cell) Assert.Matches(If(showAnswers, "^\d$", "^" & word & "\d$"), cell))
        Assert.NotEmpty(callCells)
        ' The backreference \1 ties the two digits together. With answers shown, a call cell reads
        ' "Sums3 (3)"; otherwise it reads "3 (Sums3)".
        Assert.All(callCells, Sub(cell) Assert.Matches(If(showAnswers, "^" & word & "(\d) \(\1\)$", "^(\d) \(" & word & "\1\)$"), cell))
    End Sub

    <Fact>
    Public Sub DoneCarriesTypedItemsIntoTheDataColumnsAndPages()
        Dim objWorkspace As Workspace = Ui.Workspace()
        Dim objCustom As CustomActivity = NewCustom()
        TypeItemsAndDone(objCustom, objCustom.ActivityUI.ButtonEdit, "Sums")

        ' The same on an Edit tab opened from a saved file.
        Dim filePath As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".bng")
        Ui.Run(Sub()
                   objCustom.SaveActivityData(filePath)
                   objWorkspace.OpenWithFile(filePath)
               End Sub)
        Dim objEdit As EditModeActivity = CType(objWorkspace.ActiveActivity, EditModeActivity)
        Assert.Equal("Sums3", objEdit.DataColumns(0).DataItems(3).Question)
        ' The freshly opened tab starts clean, so the dirty check in the second pass proves that
        ' Done marked it.
        Assert.False(objEdit.ActivityIsDirty)
        ' The second pass types over the same ten rows with "Words" on the Edit tab.
        TypeItemsAndDone(objEdit, objEdit.ActivityUI.ButtonEdit, "Words")
    End Sub

    <Fact>
    Public Sub ImportFillsTheFreeSlotsFromTextAndWordListFiles()
        Dim objCustom As CustomActivity = NewCustom()
        ' A line is answer|question, or answer|level|class|question. A line of an answer alone
        ' leaves its question cell unset, and the later imports pass over that slot.
        Dim pairs As String = TempFile(".txt", "4|2+2" & vbCrLf & vbCrLf & "9|3x3" & vbCrLf & "7" & vbCrLf)
        ' In this form only the first field (the answer) and the last (the question) reach the
        ' grid; the level and class fields are not read back here.
        Dim fields As String = TempFile(".txt", "cat|1|noun|a pet that purrs" & vbCrLf)
        ' In the word list, Word becomes the answer and Clue the question.
        Dim wordList As String = TempFile(".vwl", "<WordList><Item><Word>dog</Word><Level>1</Level><Classification>noun</Classification><Clue>a pet that barks</Clue></Item></WordList>")
        Dim imported As New List(Of String)
        EditContent(objCustom.ActivityUI.ButtonEdit, Sub(editor)
                                                          Dim items As GridControl = Grid(editor, "GridControl2")
                                                          ' Column 3 is the question of pair 2, so typing
                                                          ' there takes that slot before any import runs.
                                                          Type(items, 0, 3, "typed")
                                                          Press(items, Keys.Enter)
                                                          Ui.CallPrivate(editor, "ImportText", pairs)
                                                          Ui.CallPrivate(editor, "ImportText", fields)
                                                          Ui.CallPrivate(editor, "ImportWordList", wordList)
                                                          ' Columns 1 to 10 of a row are five
                                                          ' question-and-answer pairs, with each question in
                                                          ' the odd column.
                                                          For column As Integer = 1 To 10
                                                              imported.Add(Text(items, 0, column))
                                                          Next
                                                          ' Pair 1 of row 2 receives the word-list item,
                                                          ' because the five pairs of row 1 are used up by
                                                          ' then.
                                                          imported.Add(Text(items, 1, 1) & "|" & Text(items, 1, 2))
                                                          Click(editor, editor.DoneToolStripButton)
                                                      End Sub)

        ' Pair 2 was taken, so the three files fill pairs 1, 3, 4 and 5 of row 1 and pair 1 of row 2.
        Assert.Equal({"2+2", "4", "typed", "", "3x3", "9", Nothing, "7", "a pet that purrs", "cat", "a pet that barks|dog"}, imported)
        ' Pair k of grid row r maps to DataColumns(k-1).DataItems(r), so pair 5 of row 1 lands in
        ' DataColumns(4), item 0.
        Assert.Equal("a pet that purrs", objCustom.DataColumns(4).DataItems(0).Question)
        Assert.Equal("dog", objCustom.DataColumns(0).DataItems(1).Answer)
    End Sub

    <Fact>
    Public Sub FilesThatCannotBeReadGiveTheFormsMessageAndChangeNothing()
        Dim objCustom As CustomActivity = NewCustom()
        Dim noPipes As String = TempFile(".txt", "2+2 is 4" & vbCrLf & "4|2+2" & vbCrLf)
        ' Two pipes fits neither of the two import forms, which take one pipe or three.
        Dim twoPipes As String = TempFile(".txt", "4|2+2|sums" & vbCrLf)
        Dim missing As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".txt")
        Dim notXml As String = TempFile(".vwl", "cat|1|noun|a pet")
        ' This is well-formed XML, but it uses Kind and Hint where the import reads Classification
        ' and Clue.
        Dim otherColumns As String = TempFile(".vwl", "<WordList><Item><Word>dog</Word><Level>1</Level><Kind>noun</Kind><Hint>barks</Hint></Item></WordList>")
        Dim shown As Integer = Ui.DialogsShown.Count
        Dim cells As New List(Of String)
        EditContent(objCustom.ActivityUI.ButtonEdit, Sub(editor)
                                                          Dim items As GridControl = Grid(editor, "GridControl2")
                                                          For Each filePath As String In {noPipes, twoPipes, missing}
                                                              Ui.Answer(DialogResult.OK)
                                                              Ui.CallPrivate(editor, "ImportText", filePath)
                                                          Next
                                                          For Each filePath As String In {notXml, otherColumns}
                                                              Ui.Answer(DialogResult.OK)
                                                              Ui.CallPrivate(editor, "ImportWordList", filePath)
                                                          Next
                                                          For row As Integer = 0 To 19
                                                              For column As Integer = 1 To 10
                                                                  cells.Add(Text(items, row, column))
                                                              Next
                                                          Next
                                                          ' Nothing was changed, so Cancel closes without asking.
                                                          Click(editor, editor.CancelToolStripButton)
                                                      End Sub)

        Assert.All(cells, Sub(cell) Assert.Equal("", cell))
        ' One entry past the earlier count is skipped, and then one message per file follows in
        ' import order. The two text files with bad lines give the File Import title, while the
        ' missing file and both word lists give the other one.
        Assert.Equal({"MessageBoxForm: File Import", "MessageBoxForm: File Import", "MessageBoxForm: WelreNia", "MessageBoxForm: WelreNia", "MessageBoxForm: WelreNia"}, Ui.DialogsShown.Skip(shown + 1))
    End Sub

    <Fact>
    Public Sub CancelAfterAnEditAsksBeforeThrowingItAway()
        Dim objCustom As CustomActivity = NewCustom()
        Dim shown As Integer = Ui.DialogsShown.Count
        Dim openAfterNo As Boolean
        EditContent(objCustom.ActivityUI.ButtonEdit, Sub(editor)
                                                          ' The edit goes into the question of pair 1 of row
                                                          ' 1, which maps to DataColumns(0), item 0.
                                                          Type(Grid(editor, "GridControl2"), 0, 1, "2+2")
                                                          Press(Grid(editor, "GridControl2"), Keys.Enter)
                                                          ' No keeps the editor and the edit.
                                                          Ui.Answer(DialogResult.No)
                                                          Click(editor, editor.CancelToolStripButton)
                                                          ' The editor staying visible and the cell keeping
                                                          ' "2+2" show that No was honoured.
                                                          openAfterNo = editor.Visible AndAlso Text(Grid(editor, "GridControl2"), 0, 1) = "2+2"
                                                          Ui.Answer(DialogResult.Yes)
                                                          Click(editor, editor.CancelToolStripButton)
                                                      End Sub)

        Assert.True(openAfterNo)
        ' Three entries are added: the editor and the two prompts raised by Cancel.
        Assert.Equal(shown + 3, Ui.DialogsShown.Count)
        ' Yes threw the edit away, so the stored question is still empty.
        Assert.Equal("", objCustom.DataColumns(0).DataItems(0).Question)
    End Sub

    <Fact>
    Public Sub ClearEmptiesTheItemsAndDoneSavesThemEmpty()
        Dim objCustom As CustomActivity = NewCustom()
        Dim cleared As New List(Of String)
        ' The question is set before the editor opens, so the grid loads it into row 6, column 5
        ' (DataColumns(2) is pair 3, whose question sits in column 2*2+1).
        objCustom.DataColumns(2).DataItems(5).Question = "old"
        EditContent(objCustom.ActivityUI.ButtonEdit, Sub(editor)
                                                          Dim items As GridControl = Grid(editor, "GridControl2")
                                                          ' This read, taken before Clear, shows the preset
                                                          ' "old" reached the grid.
                                                          cleared.Add(Text(items, 5, 5))
                                                          Click(editor, editor.ClearToolStripButton)
                                                          ' Column 0 holds the row number, and row index 5
                                                          ' shows "6".
                                                          cleared.Add(Text(items, 5, 0))
                                                          cleared.Add(Text(items, 5, 5))
                                                          ' Cell 3 of the header grid keeps "N" after Clear.
                                                          cleared.Add(Text(Grid(editor, "GridControl1"), 0, 3))
                                                          Click(editor, editor.DoneToolStripButton)
                                                      End Sub)

        ' Row numbers and headers stay.
        Assert.Equal({"old", "6", "", "N"}, cleared)
        ' Done writes the cleared empty cell back over "old".
        Assert.Equal("", objCustom.DataColumns(2).DataItems(5).Question)
    End Sub

    <Fact>
    Public Sub HelpLeavesTheEditorOpen()
        Dim objCustom As CustomActivity = NewCustom()
        Dim open As Boolean
        EditContent(objCustom.ActivityUI.ButtonEdit, Sub(editor)
                                                          Click(editor, editor.HelpToolStripButton)
                                                          ' The editor is still visible after Help, so Cancel
                                                          ' below can close it.
                                                          open = editor.Visible
                                                          Click(editor, editor.CancelToolStripButton)
                                                      End Sub)
        Assert.True(open)
    End Sub

    ''' <summary>Whether the row numbers and all ten question and answer columns fit the grid's width.</summary>
    Private Shared Function ColumnsFit(ByVal editor As ContentEditor) As Boolean
        Dim items As GridControl = Grid(editor, "GridControl2")
        ' The 18 pixels stand for the row selectors, which are not among the grid's columns.
        Dim width As Integer = 18 ' the row selectors
        ' Columns 0 to 10 are the row number plus the ten question and answer columns.
        For column As Integer = 0 To 10
            width += items.Columns(column).Width
        Next
        ' The total must fit inside the grid and fall short of it by less than 40 pixels. For
        ' example, a grid 800 wide passes with a total from 761 to 800.
        Return width <= items.Width AndAlso width > items.Width - 40
    End Function

    <Fact>
    Public Sub EditorKeepsItsSizeInTheSettings()
        Dim objWorkspace As Workspace = Ui.Workspace()
        Dim objCustom As CustomActivity = NewCustom()
        Dim sizes As New List(Of Size)
        Dim fits As New List(Of Boolean)
        ' Opened and closed as it is, the size stays; resized, the new size is kept, and the
        ' columns are fitted to the width each time.
        EditContent(objCustom.ActivityUI.ButtonEdit, Sub(editor)
                                                          sizes.Add(editor.Size)
                                                          fits.Add(ColumnsFit(editor))
                                                          Click(editor, editor.CancelToolStripButton)
                                                      End Sub)
        ' The stored size is read between the first and second openings, so it reflects the first
        ' close.
        sizes.Add(New Size(objWorkspace.AppSettings.EditorSize.Width, objWorkspace.AppSettings.EditorSize.Height))
        EditContent(objCustom.ActivityUI.ButtonEdit, Sub(editor)
                                                          sizes.Add(editor.Size)
                                                          ' The size is changed while the editor is open, and
                                                          ' the fit is then checked at the new width.
                                                          editor.Size = New Size(820, 500)
                                                          fits.Add(ColumnsFit(editor))
                                                          Click(editor, editor.CancelToolStripButton)
                                                      End Sub)
        EditContent(objCustom.ActivityUI.ButtonEdit, Sub(editor)
                                                          ' The third opening shows whatever size the second
                                                          ' one closed at.
                                                          sizes.Add(editor.Size)
                                                          Click(editor, editor.CancelToolStripButton)
                                                      End Sub)

        Assert.Equal(sizes(0), sizes(1))
        Assert.Equal(sizes(0), sizes(2))
        Assert.Equal(New Size(820, 500), sizes(3))
        Assert.Equal({True, True}, fits)
    End Sub

End Class
