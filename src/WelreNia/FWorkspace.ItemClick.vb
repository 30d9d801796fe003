' Handles clicks on the workspace's menu and toolbar items: one ItemClick handler matches the
' clicked item's Name and calls a private routine for each command, such as file handling,
' printing, zoom, page navigation, fonts, lines and help. Most routines act on ActiveActivity and
' its Document, then call MenuUpdate and redraw. The BlockToolbarEvents flag is shared: the zoom
' steps set it while they write the zoom box, and Zoom and the font cases skip their refresh or
' font change while it is set. Each routine catches its own exceptions and passes them to
' MExceptionHandler with the form's name.
Imports DevComponents.DotNetBar
Imports DevComponents.DotNetBar.Rendering

Namespace WelreNia
Partial Friend Class FWorkspace : Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Dispatch is by item Name, so renaming an item in the designer silently disconnects it; names
    ''' that match no case are ignored.
    ''' </summary>
    Private Sub DotNetBarManager_ItemClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DotNetBarManager.ItemClick
        Try
            ' The cast throws if the sender is not a BaseItem; the outer Catch then reports it
            ' like any other failure.
            Dim oeBase As BaseItem = CType(sender, BaseItem)
            Select Case oeBase.Name
                Case "bNew"
                    CreateNewActivity()
                Case "bOpen"
                    OpenActivity()
                Case "bClose"
                    CloseActivity()
                Case "bSave"
                    SaveActivity()
                Case "bSaveAs"
                    SaveActivityAs()
                Case "bPageSetup" 'Page handling
                    PageSetup()
                Case "bPrint"
                    Print()
                Case "bExit" 'Exit Form
                    Me.Close()
                Case "bCardSheets" 'Main Workspace
                    CardPage()
                Case "bCallSheets"
                    CallPage()
                Case "bZoomIn" 'View tab
                    ZoomIn()
                Case "bZoomOut"
                    ZoomOut()
                Case "bZoom" 'Edit Control
                    Zoom()
                Case "bFirstPage" 'Pages
                    FirstPage()
                Case "bPreviousPage"
                    PreviousPage()
                Case "bNextPage"
                    NextPage()
                Case "bLastPage"
                    LastPage()
                Case "bFontDialog"
                    FontDialog()
                Case "bFontColorDialog"
                    FontColorDialog()
                Case "bFont" 'Font toolbar
                    If Not BlockToolbarEvents Then ChangeFont()
                Case "bFontSize"
                    If Not BlockToolbarEvents Then ChangeFont()
                Case "bBold"
                    ' Flips the check state before applying the font, so ChangeFont reads the new
                    ' state; the flip still happens while events are blocked.
                    If btnBold.Checked = True Then btnBold.Checked = False Else btnBold.Checked = True
                    If Not BlockToolbarEvents Then ChangeFont()
                Case "bItalic"
                    If btnItalic.Checked = True Then btnItalic.Checked = False Else btnItalic.Checked = True
                    If Not BlockToolbarEvents Then ChangeFont()
                Case "bLineColorDialog" 'Line toolbar
                    LineColorDialog()
                Case "b1Point"
                    ChangeLineWidth(1)
                Case "b2Point"
                    ChangeLineWidth(2)
                Case "b3Point"
                    ChangeLineWidth(3)
                Case "b4Point"
                    ChangeLineWidth(4)
                Case "bGenerate" 'Control choices
                    Generate()
                Case "bEditMode"
                    ChangeToEditMode()
                Case "bCalendar"
                    Calendar()
                Case "bOptions"
                    OptionsDialog()
                Case "bHelpContents" 'Help
                    ' No separator is inserted, so HelpFile must begin with one for the path to
                    ' resolve under the startup folder.
                    Help.ShowHelp(Me, System.Windows.Forms.Application.StartupPath & HelpFile, HelpNavigator.TableOfContents)
                Case "bHelpIndex"
                    Help.ShowHelp(Me, System.Windows.Forms.Application.StartupPath & HelpFile, HelpNavigator.Index)
                Case "bHelpSearch"
                    Help.ShowHelp(Me, System.Windows.Forms.Application.StartupPath & HelpFile, HelpNavigator.Find, "")
                Case "bStartPage"
                    ShowStartPage()
                Case "bOnline"
                    ' Opens the vendor's web page in the system's default browser.
                    System.Diagnostics.Process.Start("http://www.bingovendor.example")
                Case "bForums"
                    System.Diagnostics.Process.Start("http://www.bingovendor.example/forums")
                Case "bAbout"
                    ShowAbout()
            End Select
        Catch ex As Exception
            MExceptionHandler.HandleException(Me.Name, ex)
        End Try
    End Sub

#Region "Main Menu"
    ''' <summary>
    ''' Builds a blank "Custom" activity, generates its pages and puts focus in the page-count box
    ''' so the user can set it first.
    ''' </summary>
    Private Sub CreateNewActivity()
        Try
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
            ' The flag is reset in the Finally block, so a failed load cannot leave the form stuck
            ' in the loading state; the cursor is restored there too.
            LoadingActivity = True
            'Call the subroutine to load the activity.
            LoadActivity("Custom", "", "")
            ActiveActivity.Generate()
            MenuUpdate()
            ActiveActivity.Controls.txtNumberOfPages.Focus()
        Catch ex As Exception
            MExceptionHandler.HandleException(Me.Name, ex)
        Finally
            LoadingActivity = False
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        End Try
    End Sub

    'Toolbar event handlers
    Private Sub PageSetup()
        ' Checks for a printer first, because the document's page setup needs a printer driver;
        ' without one the user only gets a message.
        Try
            If MUtilities.PrinterInstalled Then
                ActiveActivity.Document.PageSetup()
                ' Refreshes menu state after the page setup dialog closes.
                MenuUpdate()
            Else
                MessageBox.Show("A printer driver must be installed to modify page settings.", "Page Setup", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As Exception
            MExceptionHandler.HandleException(Me.Name, ex)
        End Try
    End Sub
    Private Sub Print()
        Try
            If MUtilities.PrinterInstalled Then
                ActiveActivity.Document.Print()
            Else
                MessageBox.Show("No printer is installed.", "Print", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As Exception
            MExceptionHandler.HandleException(Me.Name, ex)
        End Try
    End Sub

    Private Sub CardPage()
        Try
            ' Switches the document to its card sheets, then updates the menus and redraws the
            ' current page with the new type.
            ActiveActivity.Document.CurrentPageType = "cardpage"
            MenuUpdate()
            'Refresh pages
            ActiveActivity.Document.DrawPage()
        Catch ex As Exception
            MExceptionHandler.HandleException(Me.Name, ex)
        End Try
    End Sub
    Private Sub CallPage()
        Try
            ' Same steps as CardPage, with the call sheets selected instead.
            ActiveActivity.Document.CurrentPageType = "callpage"
            MenuUpdate()
            'Refresh pages
            ActiveActivity.Document.DrawPage()
        Catch ex As Exception
            MExceptionHandler.HandleException(Me.Name, ex)
        End Try
    End Sub
    Private Sub Zoom()
        Try
            If Not ActiveActivity Is Nothing Then
                Dim value As String = cboZoom.ComboBoxEx.Text
                ' Strips a trailing percent sign and converts the rest, e.g. "75%" gives 75, then
                ' 0.75 below; text that is not a number throws and is reported by the Catch.
                Dim intValue As Integer = CInt(value.TrimEnd(CChar("%")))
                Dim fltValue As Single = CSng(intValue * 0.01)
                ActiveActivity.Document.Zoom = fltValue
                ' The zoom factor is always stored; only the redraw is skipped while the toolbar
                ' is being updated in code.
                If Not BlockToolbarEvents Then ActiveActivity.RefreshPage()
            End If
        Catch ex As Exception
            MExceptionHandler.HandleException(Me.Name, ex)
        End Try
    End Sub
    Private Sub ZoomIn()
        Try
            ' Zooms in by 0.1 only while below 1, e.g. 0.5 becomes 0.6 and the box shows "60%".
            If ActiveActivity.Document.Zoom < 1 Then
                ActiveActivity.Document.Zoom = ActiveActivity.Document.Zoom + 0.1
                ' Blocks toolbar events while writing the box text, so Zoom and the font cases
                ' skip their work during the update; the page is then refreshed once below.
                BlockToolbarEvents = True
                ' CInt rounds the scaled value, so small floating point drift such as 0.6000001
                ' still shows as "60%".
                cboZoom.ComboBoxEx.Text = CInt(ActiveActivity.Document.Zoom * 100) & "%"
                BlockToolbarEvents = False
                ActiveActivity.RefreshPage()
            End If
        Catch ex As Exception
            MExceptionHandler.HandleException(Me.Name, ex)
        End Try
    End Sub
    Private Sub ZoomOut()
        Try
            ' Zooms out by 0.1 only while above 0.3, e.g. 0.4 becomes 0.3 and the box shows "30%".
            If ActiveActivity.Document.Zoom > 0.3F Then
                ActiveActivity.Document.Zoom = ActiveActivity.Document.Zoom - 0.1
                BlockToolbarEvents = True
                cboZoom.ComboBoxEx.Text = CInt(ActiveActivity.Document.Zoom * 100) & "%"
                BlockToolbarEvents = False
                ActiveActivity.RefreshPage()
            End If
        Catch ex As Exception
            MExceptionHandler.HandleException(Me.Name, ex)
        End Try
    End Sub
    Private Sub FirstPage()
        Try
            ' CurrentPage is a zero-based index into Document.Pages; the menus are updated and the
            ' page redrawn even when the index does not change.
            If ActiveActivity.Document.CurrentPage > 0 Then
                ActiveActivity.Document.CurrentPage = 0
            End If
            MenuUpdate()
            'Refresh pages
            ActiveActivity.Document.DrawPage()
        Catch ex As Exception
            MExceptionHandler.HandleException(Me.Name, ex)
        End Try
    End Sub
    Private Sub PreviousPage()
        Try
            ' Stops at page 0, so going back from the first page leaves the index unchanged.
            If ActiveActivity.Document.CurrentPage > 0 Then
                ActiveActivity.Document.CurrentPage = ActiveActivity.Document.CurrentPage - 1
            End If
            MenuUpdate()
            'Refresh pages
            ActiveActivity.Document.DrawPage()
        Catch ex As Exception
            MExceptionHandler.HandleException(Me.Name, ex)
        End Try
    End Sub
    Private Sub NextPage()
        Try
            ' The last valid index is Pages.Count - 1; with 5 pages, index 4 is not advanced, and
            ' with no pages the test is always false.
            If ActiveActivity.Document.CurrentPage < (ActiveActivity.Document.Pages.Count - 1) Then
                ActiveActivity.Document.CurrentPage = ActiveActivity.Document.CurrentPage + 1
            End If
            MenuUpdate()
            'Refresh pages
            ActiveActivity.Document.DrawPage()
        Catch ex As Exception
            MExceptionHandler.HandleException(Me.Name, ex)
        End Try
    End Sub
    Private Sub LastPage()
        Try
            ' Jumps straight to the last index, e.g. 4 of a 5-page document, unless already there.
            If ActiveActivity.Document.CurrentPage < (ActiveActivity.Document.Pages.Count - 1) Then
                ActiveActivity.Document.CurrentPage = ActiveActivity.Document.Pages.Count - 1
            End If
            MenuUpdate()
            'Refresh pages
            ActiveActivity.Document.DrawPage()
        Catch ex As Exception
            MExceptionHandler.HandleException(Me.Name, ex)
        End Try
    End Sub
#End Region

End Class
End Namespace
