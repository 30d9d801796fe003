''' <summary>Opening activities from the tree, as a click on a node does.</summary>
Public Class ActivityTreeTests

    ''' <summary>Clicks the tree node with this text and returns the activity it opened.</summary>
    Public Shared Function OpenFromTree(ByVal name As String) As Activity
        ' objActivity is declared outside the lambda so the value assigned inside it can be
        ' returned once Run has finished.
        Dim objWorkspace As Workspace = Ui.Workspace()
        Dim objActivity As Activity = Nothing
        Ui.Run(Sub()
                   ' FindNode returns Nothing when no node at any depth carries the text.
                   Dim node As TreeNode = FindNode(objWorkspace.TreeViewActivities.Nodes, name)
                   Ui.CallPrivate(objWorkspace, "SelectActivities", node)
                   ' ActiveActivity is read straight after the selection handler, so the result is
                   ' whichever activity that selection made active.
                   objActivity = objWorkspace.ActiveActivity
               End Sub)
        Return objActivity
    End Function

    ''' <summary>
    ''' The search is depth-first in tree order: a parent is tested before its children, so with
    ''' duplicate texts the first one met wins. An empty collection or no match gives Nothing.
    ''' </summary>
    Private Shared Function FindNode(ByVal nodes As TreeNodeCollection, ByVal name As String) As TreeNode
        For Each node As TreeNode In nodes
            If node.Text = name Then Return node
            Dim child As TreeNode = FindNode(node.Nodes, name)
            If child IsNot Nothing Then Return child
        Next
        Return Nothing
    End Function

    ''' <summary>The texts of the body cells of every card table, by column.</summary>
    Public Shared Function CardColumns(ByVal objActivity As Activity) As List(Of String)()
        ' There is one list per column. The loop below treats every table as five cells wide: the
        ' first five cells are skipped, and i Mod 5 picks the column. For example, cell 12 lands
        ' in column 2.
        Dim columns() As List(Of String) = {New List(Of String), New List(Of String), New List(Of String), New List(Of String), New List(Of String)}
        For Each page As DocumentPage In objActivity.Document.Pages
            ' Only card pages are read, so other page types never reach the lists.
            If page.PageType <> "cardpage" Then Continue For
            For Each objTable As Table In page.Tables
                For i As Integer = 5 To objTable.Cells.Count - 1
                    ' The free cell is dropped by comparing its text, so it adds nothing to its
                    ' column.
                    If objTable.Cells(i).Text <> objActivity.Document.FreeCellText Then columns(i Mod 5).Add(objTable.Cells(i).Text)
                Next
            Next
        Next
        Return columns
    End Function

    <Fact>
    Public Sub TraditionalBingoCardsHoldEachColumnsRange()
        ' OpenFromTree yields the activity that became active, which is the one CardColumns reads
        ' next.
        Dim objActivity As Activity = OpenFromTree("Traditional Bingo")

        ' The tree node text doubles as the activity's name, so the returned activity must carry
        ' that name.
        Assert.Equal("Traditional Bingo", objActivity.ActivityName)
        Dim columns() As List(Of String) = CardColumns(objActivity)
        For c As Integer = 0 To 4
            Assert.NotEmpty(columns(c))
            For Each text As String In columns(c)
                ' Column c must hold c*15+1 to c*15+15; for example, column 2 holds 31 to 45. CInt
                ' throws on text that is not a number, which also fails the test.
                Assert.InRange(CInt(text), c * 15 + 1, c * 15 + 15)
            Next
        Next
    End Sub

    <Fact>
    Public Sub TabsThatDoNotFitInOneRowCanBeClicked()
        Dim objWorkspace As Workspace = Ui.Workspace()
        Ui.Run(Sub() objWorkspace.Width = 1250)
        Dim last As Activity = Nothing
        For Each folder As TreeNode In objWorkspace.TreeViewActivities.Nodes
            ' A top-level node with no children is opened itself, and otherwise each child is
            ' opened, so every leaf gets a tab and last is the final one.
            For Each node As TreeNode In If(folder.Nodes.Count = 0, New TreeNode() {folder}, folder.Nodes.Cast(Of TreeNode)().ToArray())
                last = OpenFromTree(node.Text)
            Next
        Next
        Ui.Run(Sub()
                   Dim strip As Crownwood.DotNetMagic.Controls.TabControl = objWorkspace.TabControl
                   ' The first tab is selected and the strip refreshed before its tab rectangles
                   ' are read.
                   objWorkspace.TabControl.SelectedIndex = 0
                   strip.Refresh()
                   ' _tabBounds is a non-public field read by reflection, so renaming it in the
                   ' control breaks this line at run time.
                   Dim bounds As List(Of Rectangle) = CType(strip.GetType().GetField("_tabBounds", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(strip), List(Of Rectangle))
                   ' The last tab sitting lower than the first proves the tabs wrapped onto more
                   ' than one row.
                   Assert.True(bounds.Last().Top > bounds.First().Top)
                   ' Each tab must lie within the strip's width and above its display rectangle,
                   ' so none is clipped or drawn over the page area.
                   Assert.All(bounds, Sub(r) Assert.True(r.Right <= strip.Width AndAlso r.Bottom <= strip.DisplayRectangle.Top))
                   ' The click lands 5 pixels inside the top-left corner of the last tab's
                   ' rectangle.
                   Ui.CallPrivate(strip, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, bounds.Last().X + 5, bounds.Last().Y + 5, 0))
                   Assert.Same(last, objWorkspace.ActiveActivity)
                   Assert.True(last.AcquireActivityLayoutSettings().Visible)
               End Sub)
    End Sub

End Class
