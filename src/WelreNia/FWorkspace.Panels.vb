' Loads activities into the workspace and keeps the toolbar, side panel and header in step with
' them. A saved file opened by double-click, the in-memory document after print preview, and a
' tree selection all follow the same order: raise LoadingActivity, call LoadActivity, call
' Generate on ActiveActivity, call MenuUpdate, focus the page-count box, then clear the flag.
' BlockToolbarEvents is held True while activity data or toolbar values are set from code.
' MenuUpdate reads the current page and zoom to set the navigation buttons, font controls, zoom
' box and page label. The other handlers swap panel visibility and tree icons, paint the collapsed
' strip's title and pass header text to the active activity.
Imports DevComponents.DotNetBar
Imports System.Security.Permissions
Imports System.IO

Namespace WelreNia
Friend Partial Class FWorkspace
    Inherits System.Windows.Forms.Form

#Region "Global Variables and Constants"

#End Region

#Region "Form Methods"

#Region "Open With Events (double clicking on a file)"

    ''' <summary>
    ''' Opens a saved activity file in edit mode, passing LoadActivity both the bare file name and
    ''' the full path, then applying the file's data to the resulting ActiveActivity.
    ''' </summary>
    Private Sub OpenWithFile(ByVal strFilePath As String)
        Try
            Dim strFileName As String = Path.GetFileName(strFilePath)

            ' Both loading flags stay True through Generate, MenuUpdate and the focus change, and
            ' are cleared only after those steps finish.
            LoadingSavedActivity = True
            LoadingActivity = True
            LoadActivity("Edit", strFileName, strFilePath) ' Load saved activity

            ' The flag is raised only around ApplyActivityData, the same way MenuUpdate raises it
            ' while it fills the toolbar controls.
            BlockToolbarEvents = True
            ActiveActivity.ApplyActivityData(strFilePath)
            BlockToolbarEvents = False

            ActiveActivity.Generate() ' Use the loaded data to generate the worksheet

            ' Update the menu and toolbar
            MenuUpdate()

            ActiveActivity.Controls.txtNumberOfPages.Focus()

            LoadingSavedActivity = False
            LoadingActivity = False

            ' The page picture is shown and repainted only once the loading flags are back to
            ' False.
            ActiveActivity.Controls.picPage.Visible = True
            ActiveActivity.Controls.picPage.Refresh()

        Catch ex As Exception
            ' All three flags are reset here so that a failed load does not leave any of them
            ' True.
            BlockToolbarEvents = False
            LoadingSavedActivity = False
            LoadingActivity = False
            MExceptionHandler.HandleException(MyBase.Name, ex)
        End Try
    End Sub

#End Region

#Region "ChangeToEditMode Method (back from the print previewer)"
    ''' <summary>
    ''' Rebuilds the edit view from the in-memory document on return from the print previewer; it
    ''' does nothing if there is no active activity.
    ''' </summary>
    Private Sub ChangeToEditMode()
        Try
            If ActiveActivity IsNot Nothing Then

                Dim cData As New CActivityData
                ' Order matters here: settings are read from the activity before LoadActivity
                ' runs, and are then applied to whatever ActiveActivity is after the reload.
                cData.SaveSettings(ActiveActivity) ' Save the view before the settings are cleared

                LoadingActivity = True
                LoadActivity("Edit", "", "") ' Load the activity from the current in memory document

                BlockToolbarEvents = True
                cData.ApplySettings(ActiveActivity)
                BlockToolbarEvents = False

                ActiveActivity.Generate() ' Use the loaded data to generate the worksheet

                ' Update the menu and toolbar
                MenuUpdate()

                ActiveActivity.Controls.txtNumberOfPages.Focus()

                LoadingActivity = False

                ActiveActivity.Controls.picPage.Visible = True
                ActiveActivity.Controls.picPage.Refresh()
            End If
        Catch ex As Exception
            MExceptionHandler.HandleException(MyBase.Name, ex)
        End Try
    End Sub

#End Region

#Region "Draw HideRight Panel Title"

    ''' <summary>
    ''' Paints the word "Activities" down the narrow strip that is shown while the activities panel
    ''' is hidden; MUtilities.FixFPU runs before any drawing.
    ''' </summary>
    Private Sub pnlHideRightTitle_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles pnlHideRightTitle.Paint
        MUtilities.FixFPU()

        Dim pnlTitleFont As Font
        Dim pnlTitleBrush As Brush

        Try
            pnlTitleFont = New Font("Arial", 9, FontStyle.Bold)
        Catch ex As Exception

        End Try

        Try
            ' A 90-degree rotation maps a point (x, y) to the device point (-y, x), so drawing at
            ' (18, -18) places the text 18 pixels right and 18 pixels down, running downward.
            e.Graphics.RotateTransform(90)

            If pnlTitleFont IsNot Nothing Then pnlTitleFont.Dispose()
            pnlTitleFont = New Font(pnlHideRightTitle.Font, FontStyle.Regular)
            pnlTitleBrush = New SolidBrush(pnlHideRightTitle.ForeColor)
            e.Graphics.DrawString("Activities", pnlTitleFont, pnlTitleBrush, 18, -18)
        Catch ex As Exception
            MExceptionHandler.HandleException(MyBase.Name, ex)
        Finally
            ' The font and brush are disposed whether drawing succeeded or failed.
            If pnlTitleFont IsNot Nothing Then pnlTitleFont.Dispose()
            If pnlTitleBrush IsNot Nothing Then pnlTitleBrush.Dispose()
        End Try
    End Sub

#End Region

#Region "Hide & Show the Activities Panel"
    ''' <summary>
    ''' Hiding removes both the panel and its splitter and shows the collapsed strip;
    ''' picShowActivities_Click below reverses all three settings.
    ''' </summary>
    Private Sub picHideActivities_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picHideActivities.Click
        pnlActivities.Visible = False
        splActivities.Visible = False
        pnlHideRight.Visible = True
    End Sub

    Private Sub picShowActivities_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picShowActivities.Click
        pnlActivities.Visible = True
        splActivities.Visible = True
        pnlHideRight.Visible = False
    End Sub
#End Region

#Region "Activity Treeview Events"

#Region "After Expand & After Collapse"
    ''' <summary>
    ''' Image 1 is shown for an expanded node and image 0 for a collapsed one; the selected image is
    ''' set too, so the icon stays the same when the node is selected.
    ''' </summary>
    Private Sub trviewActivities_AfterExpand(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles trviewActivities.AfterExpand
        e.Node.ImageIndex = 1
        e.Node.SelectedImageIndex = 1
    End Sub

    Private Sub trviewActivities_AfterCollapse(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles trviewActivities.AfterCollapse
        e.Node.ImageIndex = 0
        e.Node.SelectedImageIndex = 0
    End Sub
#End Region

#Region "Double Click & Key Pressed"
    Private Sub trviewActivities_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles trviewActivities.DoubleClick
        Try
            SelectActivities()
        Catch ex As Exception
            MExceptionHandler.HandleException(MyBase.Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Finds the selected text by searching the top-level nodes and their direct children only. The
    ''' two category headers are ignored, so double-clicking them only expands or collapses them.
    ''' Any other selection loads the activity named by the selected node.
    ''' </summary>
    Private Sub SelectActivities()
        Try
            Dim objSelectedNode As TreeNode
            Dim objChildNode As TreeNode

            Dim strSelectedActivity As String = String.Empty

            ' This code in this section allows double clicking to open folders
            For Each objSelectedNode In trviewActivities.Nodes
                If objSelectedNode.IsSelected Then
                    strSelectedActivity = objSelectedNode.Text
                End If

                For Each objChildNode In objSelectedNode.Nodes
                    If objChildNode.IsSelected Then
                        strSelectedActivity = objChildNode.Text
                    End If
                Next
            Next

            Select Case strSelectedActivity
                Case "Mathematics", "Vocabulary"
                    ' Do not load these options: they are directory title headers
                Case Else
                    ' The name comes from SelectedNode, which is the same node the loop found when
                    ' the selection is within the first two levels.
                    Dim strActivityName As String = trviewActivities.SelectedNode.Text
                    ' The wait cursor covers both loading and generation, and the default cursor
                    ' is restored after LoadingActivity is cleared.
                    Cursor.Current = Cursors.WaitCursor
                    LoadingActivity = True
                    LoadActivity(strActivityName, "", "")

                    ActiveActivity.Generate() ' Use the loaded data to generate the worksheet

                    ' Update the menu and toolbar
                    MenuUpdate()

                    ActiveActivity.Controls.txtNumberOfPages.Focus()

                    LoadingActivity = False
                    Cursor.Current = Cursors.Default
            End Select

        Catch ex As Exception
            MExceptionHandler.HandleException(MyBase.Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Enter works like a double-click; setting Handled keeps the key from any further default
    ''' processing.
    ''' </summary>
    Private Sub trviewActivities_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles trviewActivities.KeyPress
        Select Case e.KeyChar
            Case Chr(Keys.Enter)
                e.Handled = True
                SelectActivities()
            Case Else
                e.Handled = False
        End Select
    End Sub
#End Region

#End Region

#Region "Menu Update (called when the page changes or the selected activity changes)"
    ''' <summary>
    ''' Keeps the navigation buttons in range: First and Previous are off on page 0, and Next and
    ''' Last are off on the last page. With three pages and CurrentPage 2 (equal to Count - 1), only
    ''' First and Previous are on. A one-page document turns off all four.
    ''' </summary>
    Public Sub MenuUpdate()
        Try
            With DotNetBarManager
                If ActiveActivity.Document.CurrentPage = 0 Then
                    .Items("bFirstPage").Enabled = False
                    .Items("bPreviousPage").Enabled = False
                Else
                    .Items("bFirstPage").Enabled = True
                    .Items("bPreviousPage").Enabled = True
                End If

                If ActiveActivity.Document.CurrentPage = ActiveActivity.Document.Pages.Count - 1 Then
                    .Items("bNextPage").Enabled = False
                    .Items("bLastPage").Enabled = False
                Else
                    .Items("bNextPage").Enabled = True
                    .Items("bLastPage").Enabled = True
                End If

                ' The font combos, zoom box and style buttons are filled from the current page's
                ' font while BlockToolbarEvents is True.
                BlockToolbarEvents = True
                cboFonts.ComboBoxEx.Text = ActiveActivity.Document.Pages(ActiveActivity.Document.CurrentPage).Font.Name
                cboFontSize.ComboBoxEx.Text = ActiveActivity.Document.Pages(ActiveActivity.Document.CurrentPage).Font.Size
                ' Zoom is held as a fraction, so a zoom of 1.25 shows as "125%".
                cboZoom.ComboBoxEx.Text = CInt(ActiveActivity.Document.Zoom * 100) & "%"
                btnBold.Checked = ActiveActivity.Document.Pages(ActiveActivity.Document.CurrentPage).Font.Bold
                btnItalic.Checked = ActiveActivity.Document.Pages(ActiveActivity.Document.CurrentPage).Font.Italic
                BlockToolbarEvents = False

                ' CurrentPage is zero-based, so page index 0 is shown as "Page 1".
                lblStatusPage.Text = "Page " & ActiveActivity.Document.CurrentPage + 1
            End With
        Catch ex As Exception
            MExceptionHandler.HandleException(MyBase.Name, ex)
        End Try
    End Sub
#End Region

#Region "Header Events"

#Region "Picture Box Clicks"
    ''' <summary>
    ''' The header text is sent only when an activity is loaded.
    ''' </summary>
    Private Sub picUpdateHeader_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picUpdateHeader.Click
        Try
            If ActiveActivity IsNot Nothing Then
                ActiveActivity.UpdateHeader(txtHeader.Text)
            End If
        Catch ex As Exception
            MExceptionHandler.HandleException(MyBase.Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' The open and closed header panels are swapped, so exactly one of them is visible after each
    ''' click.
    ''' </summary>
    Private Sub picHeaderOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picHeaderOpen.Click
        pnlHeaderOpen.Visible = False
        pnlHeaderClosed.Visible = True
    End Sub

    Private Sub picHeaderClosed_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picHeaderClosed.Click
        pnlHeaderOpen.Visible = True
        pnlHeaderClosed.Visible = False
    End Sub

#End Region

#Region "Key Pressed in Header"
    Private Sub txtHeader_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtHeader.KeyDown
        Try
            ' KeyDown applies the header on Enter, and txtHeader_KeyPress keeps that same key's
            ' character out of the text box.
            If e.KeyCode = Keys.Enter Then
                ActiveActivity.UpdateHeader(txtHeader.Text)
            End If
        Catch ex As Exception
            MExceptionHandler.HandleException(MyBase.Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Chr(13) is the Enter character; marking it handled stops it from reaching the text box.
    ''' </summary>
    Private Sub txtHeader_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtHeader.KeyPress
        ' Disable the <enter> key in the Header textbox
        If e.KeyChar = Chr(13) Then
            e.Handled = True
        End If
    End Sub
#End Region

#Region "Update Header Mouse Down & Up"
    ''' <summary>
    ''' The button shows image 2 while the mouse is held down and returns to image 0 when it is
    ''' released.
    ''' </summary>
    Private Sub picUpdateHeader_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picUpdateHeader.MouseDown
        picUpdateHeader.Image = imglstButtons.Images(2)
    End Sub

    Private Sub picUpdateHeader_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picUpdateHeader.MouseUp
        picUpdateHeader.Image = imglstButtons.Images(0)
    End Sub
#End Region

#End Region

#End Region

End Class
End Namespace
