Namespace ZallaLor
Partial Friend Class Workspace
    Inherits System.Windows.Forms.Form

#Region " Menu and Toolbar State "

    ''' <summary>
    ''' The commands that act on an open activity. They are switched off together on the Start
    ''' Page and with no activity tab, and on together when an activity is shown.
    ''' </summary>
    Private Function ActivityCommands() As ToolStripItem()
        ' The array is built again on each call, and it lists each menu item next to its toolbar
        ' twin so the pair is always switched together. New, Open, Exit, Options, the help items
        ' and the view toggles are not listed, so they stay available whether or not an activity
        ' is open.
        Return New ToolStripItem() {CloseToolStripMenuItem, SaveToolStripMenuItem, SaveToolStripButton, SaveAsToolStripMenuItem, _
            PageSetupToolStripMenuItem, PageSetupToolStripButton, PrintToolStripMenuItem, PrintToolStripButton, _
            CardSheetsToolStripMenuItem, CardSheetsToolStripButton, CallSheetsToolStripMenuItem, CallSheetsToolStripButton, _
            ZoomInToolStripMenuItem, ZoomInToolStripButton, ZoomOutToolStripMenuItem, ZoomOutToolStripButton, ZoomToolStripComboBox, _
            FirstPageToolStripMenuItem, FirstPageToolStripButton, PreviousPageToolStripMenuItem, PreviousPageToolStripButton, _
            NextPageToolStripMenuItem, NextPageToolStripButton, LastPageToolStripMenuItem, LastPageToolStripButton, _
            FontToolStripMenuItem, FontToolStripComboBox, FontSizeToolStripComboBox, FontBoldToolStripButton, FontItalicToolStripButton, _
            FontColorToolStripMenuItem, FontColorToolStripButton, LineColorToolStripMenuItem, LineColorToolStripButton, _
            LineWidthToolStripMenuItem, LineWidthToolStripDropDownButton, GenerateToolStripMenuItem, GenerateToolStripButton, _
            OpenInEditModeToolStripMenuItem, EditToolStripButton}
    End Function

    ''' <summary>
    ''' Only Enabled is cleared. The Checked state of the card and call sheet items and the values
    ''' in the zoom and font boxes are left as they were.
    ''' </summary>
    Private Sub DisableMenuItems()
        For Each objItem As ToolStripItem In ActivityCommands()
            objItem.Enabled = False
        Next
    End Sub

    ''' <summary>
    ''' This also switches on every page navigation control whatever the current page is. MenuUpdate
    ''' must run afterwards to disable First and Previous on the first page, and Next and Last on
    ''' the last.
    ''' </summary>
    Private Sub EnableToolbars()
        For Each objItem As ToolStripItem In ActivityCommands()
            objItem.Enabled = True
        Next
    End Sub

    ''' <summary>
    ''' Brings the page navigation, view, zoom and font controls and the page status in line with
    ''' the active activity. The toolbar handlers are blocked while the controls are set here.
    ''' </summary>
    Friend Sub MenuUpdate()

        ' The guard also protects the Pages(CurrentPage) lookups below. With no activity, or a
        ' document with no pages, every control keeps its earlier state.
        If ActiveActivity Is Nothing OrElse ActiveActivity.Document.Pages.Count = 0 Then Exit Sub

        With ActiveActivity.Document
            ' Worked example: with 3 pages and CurrentPage 0, blnNotFirst is False and blnNotLast
            ' is True, because 0 < 2. A single-page document disables all eight navigation
            ' controls.
            Dim blnNotFirst As Boolean = .CurrentPage > 0
            Dim blnNotLast As Boolean = .CurrentPage < .Pages.Count - 1
            FirstPageToolStripMenuItem.Enabled = blnNotFirst
            FirstPageToolStripButton.Enabled = blnNotFirst
            PreviousPageToolStripMenuItem.Enabled = blnNotFirst
            PreviousPageToolStripButton.Enabled = blnNotFirst
            NextPageToolStripMenuItem.Enabled = blnNotLast
            NextPageToolStripButton.Enabled = blnNotLast
            LastPageToolStripMenuItem.Enabled = blnNotLast
            LastPageToolStripButton.Enabled = blnNotLast

            ' This is an exact, case-sensitive string match. Any page type other than "cardpage"
            ' is treated as a call page, so the two views always show as opposite states.
            Dim blnCardPage As Boolean = .Pages(.CurrentPage).PageType = "cardpage"
            CardSheetsToolStripMenuItem.Checked = blnCardPage
            CardSheetsToolStripButton.Checked = blnCardPage
            CallSheetsToolStripMenuItem.Checked = Not blnCardPage
            CallSheetsToolStripButton.Checked = Not blnCardPage

            ' The earlier flag is saved and restored rather than reset to False, so a MenuUpdate
            ' that runs while events are already blocked does not unblock them too early. Without
            ' the block, setting SelectedIndex would raise SelectedIndexChanged. That would call
            ' SetZoom, which calls MenuUpdate again, or ChangeFont, which would build a font from
            ' controls that are only half updated.
            Dim blnBlocked As Boolean = BlockToolbarEvents
            BlockToolbarEvents = True
            Dim objFont As Font = .Pages(.CurrentPage).Font
            ' A zoom of 0.8 becomes the text "80%". CInt rounds rather than truncates, so float
            ' drift such as 0.70000005 * 100 still finds "70%". When the text is not in the list,
            ' IndexOf gives -1 and the box shows no selection.
            ZoomToolStripComboBox.SelectedIndex = ZoomToolStripComboBox.Items.IndexOf(CInt(.Zoom * 100) & "%")
            FontToolStripComboBox.SelectedIndex = FontToolStripComboBox.Items.IndexOf(objFont.Name)
            ' The size is rounded to a whole number before the lookup, so a size of 10.5 rounds to
            ' "10" and 11.5 rounds to "12". Only whole-number entries can match.
            FontSizeToolStripComboBox.SelectedIndex = FontSizeToolStripComboBox.Items.IndexOf(CInt(objFont.Size).ToString)
            FontBoldToolStripButton.Checked = objFont.Bold
            FontItalicToolStripButton.Checked = objFont.Italic
            BlockToolbarEvents = blnBlocked

            ' CurrentPage is zero-based, so the first of three pages reads "Page 1 of 3".
            ToolStripStatusLabelPage.Text = "Page " & (.CurrentPage + 1) & " of " & .Pages.Count
        End With

    End Sub

    ''' <summary>
    ''' Selects the Start Page tab, or adds it when it is not open.
    ''' </summary>
    Private Sub ShowStartPage()

        ' Tabs are matched by Title, and the first match is selected.
        For Each objTab As Crownwood.DotNetMagic.Controls.TabPage In TabControl.TabPages
            If objTab.Title = "Start Page" Then
                TabControl.SelectedTab = objTab
                Exit Sub
            End If
        Next

        Dim objStartPage As New StartPage
        objStartPage.Dock = DockStyle.Fill
        Dim objNewTab As New Crownwood.DotNetMagic.Controls.TabPage
        ' Name and Title are both set so that the Title search above finds this tab on the next
        ' call and does not add a second one.
        objNewTab.Name = "Start Page"
        objNewTab.Title = "Start Page"
        objNewTab.Controls.Add(objStartPage)
        TabControl.TabPages.Add(objNewTab)
        TabControl.SelectedTab = objNewTab

    End Sub

#End Region

#Region " File Menu "

    Private Sub NewCustom_Click(ByVal sender As Object, ByVal e As EventArgs) Handles NewCustomToolStripMenuItem.Click, NewCustomToolStripButton.Click
        LoadActivity("Custom")
    End Sub

    Private Sub Open_Click(ByVal sender As Object, ByVal e As EventArgs) Handles OpenToolStripMenuItem.Click, OpenToolStripButton.Click
        OpenActivity()
    End Sub

    ''' <summary>
    ''' Close is reachable only from the menu, because there is no toolbar button for it.
    ''' </summary>
    Private Sub Close_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CloseToolStripMenuItem.Click
        CloseActivity()
    End Sub

    Private Sub Save_Click(ByVal sender As Object, ByVal e As EventArgs) Handles SaveToolStripMenuItem.Click, SaveToolStripButton.Click
        SaveActivity()
    End Sub

    Private Sub SaveAs_Click(ByVal sender As Object, ByVal e As EventArgs) Handles SaveAsToolStripMenuItem.Click
        SaveActivityAs()
    End Sub

    Private Sub PageSetup_Click(ByVal sender As Object, ByVal e As EventArgs) Handles PageSetupToolStripMenuItem.Click, PageSetupToolStripButton.Click
        ' Page setup needs a printer driver, so it is skipped with a message when none is installed.
        If Utilities.PrinterInstalled Then
            ' MenuUpdate runs after the dialog so the navigation, view, font and status controls
            ' are read again from the document as the dialog leaves it.
            ActiveActivity.Document.PageSetup()
            MenuUpdate()
        Else
            MessageBox.Show(My.Resources.stringPrinterDriverMustBeInstalled, My.Resources.stringPageSetup, MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, Utilities.GetMessageBoxOptions)
        End If
    End Sub

    ''' <summary>
    ''' In trial mode every activity but Roman Numerals prints with the evaluation banner, after
    ''' the evaluation notice is shown.
    ''' </summary>
    Private Sub Print_Click(ByVal sender As Object, ByVal e As EventArgs) Handles PrintToolStripMenuItem.Click, PrintToolStripButton.Click
        ' The printer check comes first, so when it fails PrintWithBanner is not written and keeps
        ' its previous value.
        If Not Utilities.PrinterInstalled Then
            MessageBox.Show(My.Resources.stringNoPrinterInstalled, My.Resources.stringPrint, MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, Utilities.GetMessageBoxOptions)
            Exit Sub
        End If
        ' The flag is written on every print that reaches this line. A True left from an earlier
        ' trial print therefore never carries over to a print that needs no banner. The And
        ' operator evaluates both sides.
        GlobalVariables.MyGlobalVariables.PrintWithBanner = GlobalVariables.MyGlobalVariables.Trial And ActiveActivity.ActivityName <> "Roman Numerals"
        If GlobalVariables.MyGlobalVariables.PrintWithBanner Then
            Dim objEvaluation As New FormEvaluation
            ' The notice is modal and its result is ignored, so printing goes ahead however it is
            ' closed. It is disposed explicitly because a form shown with ShowDialog is not
            ' disposed when it closes.
            objEvaluation.ShowDialog()
            objEvaluation.Dispose()
        End If
        ActiveActivity.Document.Print()
    End Sub

    Private Sub Exit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Close()
    End Sub

#End Region

#Region " View Menu "

    Private Sub CardSheets_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CardSheetsToolStripMenuItem.Click, CardSheetsToolStripButton.Click
        ' MenuUpdate then sets Checked on both the card and call pairs, so the four controls
        ' behave as one either-or choice.
        ActiveActivity.ChangePageView(Activity.PageView.CardPage)
        MenuUpdate()
    End Sub

    Private Sub CallSheets_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CallSheetsToolStripMenuItem.Click, CallSheetsToolStripButton.Click
        ActiveActivity.ChangePageView(Activity.PageView.CallPage)
        MenuUpdate()
    End Sub

    ''' <summary>
    ''' Moves to another page, kept within the document's pages.
    ''' </summary>
    Private Sub GoToPage(ByVal page As Integer)
        With ActiveActivity.Document
            ' The target page is clamped to the valid range. With 5 pages a request for page 7
            ' gives Min(7, 4) = 4, and a request for -1 gives Max(0, -1) = 0. With no pages the
            ' result is 0.
            .CurrentPage = Math.Max(0, Math.Min(page, .Pages.Count - 1))
        End With
        ' The page is redrawn before MenuUpdate, so the navigation controls and "Page n of m"
        ' describe the page just shown.
        ActiveActivity.RefreshPage()
        MenuUpdate()
    End Sub

    Private Sub FirstPage_Click(ByVal sender As Object, ByVal e As EventArgs) Handles FirstPageToolStripMenuItem.Click, FirstPageToolStripButton.Click
        GoToPage(0)
    End Sub

    Private Sub PreviousPage_Click(ByVal sender As Object, ByVal e As EventArgs) Handles PreviousPageToolStripMenuItem.Click, PreviousPageToolStripButton.Click
        ' On the first page this asks for page -1, which GoToPage clamps back to 0.
        GoToPage(ActiveActivity.Document.CurrentPage - 1)
    End Sub

    Private Sub NextPage_Click(ByVal sender As Object, ByVal e As EventArgs) Handles NextPageToolStripMenuItem.Click, NextPageToolStripButton.Click
        GoToPage(ActiveActivity.Document.CurrentPage + 1)
    End Sub

    Private Sub LastPage_Click(ByVal sender As Object, ByVal e As EventArgs) Handles LastPageToolStripMenuItem.Click, LastPageToolStripButton.Click
        GoToPage(ActiveActivity.Document.Pages.Count - 1)
    End Sub

    ''' <summary>
    ''' Sets the zoom and resizes the page. A zoom below 0.3 falls back to 0.5 when the page is
    ''' sized.
    ''' </summary>
    Private Sub SetZoom(ByVal zoom As Single)
        ActiveActivity.Document.Zoom = zoom
        ' The page is resized first, and then MenuUpdate selects the matching percentage in the
        ' zoom box, which is blocked from calling back into SetZoom.
        ActiveActivity.RefreshPageSize()
        MenuUpdate()
    End Sub

    Private Sub ZoomIn_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ZoomInToolStripMenuItem.Click, ZoomInToolStripButton.Click
        ' Zoom-in is allowed only while below 1 (100%), and each step adds 0.1.
        If ActiveActivity.Document.Zoom < 0.95F Then SetZoom(ActiveActivity.Document.Zoom + 0.1F)
    End Sub

    Private Sub ZoomOut_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ZoomOutToolStripMenuItem.Click, ZoomOutToolStripButton.Click
        ' Zoom-out is allowed only while above 0.3, so stepping down from 0.4 reaches 0.3 and stops.
        If ActiveActivity.Document.Zoom > 0.35F Then SetZoom(ActiveActivity.Document.Zoom - 0.1F)
    End Sub

    Private Sub Zoom_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ZoomToolStripComboBox.SelectedIndexChanged
        ' The list holds whole percentages such as "80%", which become 0.8.
        If Not BlockToolbarEvents Then SetZoom(CSng(CInt(ZoomToolStripComboBox.Text.TrimEnd("%"c)) * 0.01))
    End Sub

    Private Sub LargeToolbarButtons_Click(ByVal sender As Object, ByVal e As EventArgs) Handles LargeToolbarButtonsToolStripMenuItem.Click
        ' The setting takes the item's Checked state as it stands when the click is handled, and
        ' ChangeToolStripIconSizes then applies it.
        AppSettings.LargeToolStripIcons = LargeToolbarButtonsToolStripMenuItem.Checked
        ChangeToolStripIconSizes()
    End Sub

    Private Sub ShowStartPage_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ShowStartPageToolStripMenuItem.Click
        ShowStartPage()
    End Sub

#End Region

#Region " Format Menu "

    ''' <summary>
    ''' This repeats the page-type test used in MenuUpdate. It needs an active activity with a page
    ''' at CurrentPage.
    ''' </summary>
    Private ReadOnly Property OnCardPage() As Boolean
        Get
            With ActiveActivity.Document
                Return .Pages(.CurrentPage).PageType = "cardpage"
            End With
        End Get
    End Property

    ''' <summary>
    ''' Gives the font to the type of page now shown and redraws it.
    ''' </summary>
    Private Sub ApplyPageFont(ByVal objFont As Font)
        ' The font is stored once per page type, not per page. Changing it while a call page is
        ' shown leaves the card page font untouched, and the reverse.
        If OnCardPage Then
            ActiveActivity.Document.CardPageFont = objFont
        Else
            ActiveActivity.Document.CallPageFont = objFont
        End If
        ActiveActivity.RefreshPage()
        MenuUpdate()
    End Sub

    ''' <summary>
    ''' Builds the font from the toolbar's name, size, bold and italic settings.
    ''' </summary>
    Private Sub ChangeFont(ByVal sender As Object, ByVal e As EventArgs) Handles FontToolStripComboBox.SelectedIndexChanged, FontSizeToolStripComboBox.SelectedIndexChanged, FontBoldToolStripButton.Click, FontItalicToolStripButton.Click
        ' Without this exit, MenuUpdate's setting of the name, size, bold and italic controls
        ' would rebuild and reapply a font from partly updated values.
        If BlockToolbarEvents Then Exit Sub
        ' The bold and italic buttons are toggled here by hand, so the style below reads their new
        ' state. With bold already on, clicking italic gives Bold Or Italic.
        If sender Is FontBoldToolStripButton Then FontBoldToolStripButton.Checked = Not FontBoldToolStripButton.Checked
        If sender Is FontItalicToolStripButton Then FontItalicToolStripButton.Checked = Not FontItalicToolStripButton.Checked
        Dim objStyle As FontStyle = FontStyle.Regular
        If FontBoldToolStripButton.Checked Then objStyle = objStyle Or FontStyle.Bold
        If FontItalicToolStripButton.Checked Then objStyle = objStyle Or FontStyle.Italic
        ' The size box's text is converted with CSng, so "12" gives a 12-point font in the family
        ' named in the font box.
        ApplyPageFont(New Font(FontToolStripComboBox.Text, CSng(FontSizeToolStripComboBox.Text), objStyle))
    End Sub

    Private Sub Font_Click(ByVal sender As Object, ByVal e As EventArgs) Handles FontToolStripMenuItem.Click
        Dim objFontDialog As New FontDialog
        With ActiveActivity.Document
            ' The dialog opens on the font of the page currently shown.
            objFontDialog.Font = .Pages(.CurrentPage).Font
        End With
        ' Effects are hidden because underline, strikeout and colour are not taken from this
        ' dialog. Colour is set through FontColor instead.
        objFontDialog.ShowEffects = False
        If objFontDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then ApplyPageFont(objFontDialog.Font)
        objFontDialog.Dispose()
    End Sub

    ''' <summary>
    ''' Asks for a colour starting from the given one; Nothing when the dialog is cancelled.
    ''' </summary>
    Private Shared Function PickColor(ByVal current As Color) As Color?
        Dim objDialog As New ColorDialog
        ' AllowFullOpen and AnyColor let the user define custom colours instead of choosing only
        ' from the basic palette.
        objDialog.AllowFullOpen = True
        objDialog.AnyColor = True
        objDialog.Color = current
        ' The Finally block disposes the dialog on both return paths. Returning Nothing gives a
        ' Color? with no value, which callers test with HasValue.
        Try
            If objDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then Return objDialog.Color
            Return Nothing
        Finally
            objDialog.Dispose()
        End Try
    End Function

    Private Sub FontColor_Click(ByVal sender As Object, ByVal e As EventArgs) Handles FontColorToolStripMenuItem.Click, FontColorToolStripButton.Click
        With ActiveActivity.Document
            ' The chosen colour goes to the type of page now shown; the other type keeps its own.
            Dim objColor As Color? = PickColor(If(OnCardPage, .CardPageFontColor, .CallPageFontColor))
            ' A cancelled dialog changes nothing and skips the redraw.
            If Not objColor.HasValue Then Exit Sub
            If OnCardPage Then .CardPageFontColor = objColor.Value Else .CallPageFontColor = objColor.Value
        End With
        ' No MenuUpdate follows because no toolbar control shows a colour.
        ActiveActivity.RefreshPage()
    End Sub

    Private Sub LineColor_Click(ByVal sender As Object, ByVal e As EventArgs) Handles LineColorToolStripMenuItem.Click, LineColorToolStripButton.Click
        With ActiveActivity.Document
            ' The line colour is kept per page type, just like the font colour, and the dialog
            ' opens on the colour of the type now shown.
            Dim objColor As Color? = PickColor(If(OnCardPage, .CardPageLineColor, .CallPageLineColor))
            If Not objColor.HasValue Then Exit Sub
            If OnCardPage Then .CardPageLineColor = objColor.Value Else .CallPageLineColor = objColor.Value
        End With
        ActiveActivity.RefreshPage()
    End Sub

    Private Sub LineWidth_Click(ByVal sender As Object, ByVal e As EventArgs) Handles LineWidthToolStripDropDownButton.Click
        ' Clicking the button itself, not only its arrow, opens the list of widths.
        LineWidthToolStripDropDownButton.ShowDropDown()
    End Sub

    ''' <summary>
    ''' The width in points is the item's place in its menu: the first item is 1 point.
    ''' </summary>
    Private Sub LinePoints_Click(ByVal sender As Object, ByVal e As EventArgs) Handles _
        LineWidthPoints1ToolStripMenuItem.Click, LineWidthPoints2ToolStripMenuItem.Click, LineWidthPoints3ToolStripMenuItem.Click, LineWidthPoints4ToolStripMenuItem.Click, _
        Points1ToolStripMenuItem.Click, Points2ToolStripMenuItem.Click, Points3ToolStripMenuItem.Click, Points4ToolStripMenuItem.Click
        Dim objItem As ToolStripItem = CType(sender, ToolStripItem)
        ' The width comes from the item's place among the items of its owning drop-down. The third
        ' item, at index 2, gives 3 points. The two sets of handled items are each counted within
        ' their own menu, so adding or reordering items there changes the widths.
        Dim sngWidth As Single = objItem.Owner.Items.IndexOf(objItem) + 1
        If OnCardPage Then
            ActiveActivity.Document.CardPageLineWidth = sngWidth
        Else
            ActiveActivity.Document.CallPageLineWidth = sngWidth
        End If
        ' The width applies to every page of the shown type. No MenuUpdate is needed because no
        ' toolbar control shows it.
        ActiveActivity.RefreshPage()
    End Sub

#End Region

#Region " Tools and Help Menus "

    Private Sub Generate_Click(ByVal sender As Object, ByVal e As EventArgs) Handles GenerateToolStripMenuItem.Click, GenerateToolStripButton.Click
        ' The wait cursor covers generation, which may take a while, and the default cursor comes
        ' back once the controls are updated.
        Cursor.Current = Cursors.WaitCursor
        ActiveActivity.Generate()
        ' MenuUpdate re-reads page count, position and font from the document as it stands after
        ' generation.
        MenuUpdate()
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub EditMode_Click(ByVal sender As Object, ByVal e As EventArgs) Handles OpenInEditModeToolStripMenuItem.Click, EditToolStripButton.Click
        ChangeToEditMode()
    End Sub

    Private Sub Options_Click(ByVal sender As Object, ByVal e As EventArgs) Handles OptionsToolStripMenuItem.Click
        ' Using disposes the modal dialog once it closes, and the same pattern serves Calendar and
        ' About.
        Using objOptions As New FOptions
            objOptions.ShowDialog()
        End Using
    End Sub

    ''' <summary>
    ''' The date label on the status bar opens the same calendar as the menu item.
    ''' </summary>
    Private Sub Calendar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CalendarToolStripMenuItem.Click, ToolStripStatusLabelDate.Click
        Using objCalendar As New Calendar
            objCalendar.ShowDialog()
        End Using
    End Sub

    Private Sub About_Click(ByVal sender As Object, ByVal e As EventArgs) Handles AboutToolStripMenuItem.Click
        Using objAbout As New About
            objAbout.ShowDialog()
        End Using
    End Sub

    Private Sub Contents_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ContentsToolStripMenuItem.Click
        ' HelpFile is joined straight onto the startup path with no separator added, so it must
        ' begin with one to form a valid path.
        Help.ShowHelp(Me, Application.StartupPath & HelpFile, HelpNavigator.TableOfContents)
    End Sub

    Private Sub Index_Click(ByVal sender As Object, ByVal e As EventArgs) Handles IndexToolStripMenuItem.Click
        Help.ShowHelp(Me, Application.StartupPath & HelpFile, HelpNavigator.Index)
    End Sub

    Private Sub Search_Click(ByVal sender As Object, ByVal e As EventArgs) Handles SearchToolStripMenuItem.Click
        ' Find with an empty keyword opens the help search without a term filled in.
        Help.ShowHelp(Me, Application.StartupPath & HelpFile, HelpNavigator.Find, "")
    End Sub

    Private Sub Online_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ValriTecOnlineToolStripMenuItem.Click
        StartPage.LinkToWebsite()
    End Sub

    Private Sub Forums_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ValriTecCommunityForumsToolStripMenuItem.Click
        StartPage.LinkToForums()
    End Sub

#End Region

End Class
End Namespace
