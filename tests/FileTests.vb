Imports System.Drawing.Printing

''' <summary>The File menu: save, open, close and print.</summary>
Public Class FileTests

    Private Shared Function TempFile(ByVal extension As String) As String
        ' Only a unique path is built; no file is created.
        Return Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") & extension)
    End Function

    ''' <summary>
    ''' The headers and "question|answer" pairs are flattened in order, so comparing two lists
    ''' checks both content and order.
    ''' </summary>
    Private Shared Function Items(ByVal objActivity As Activity) As List(Of String)
        Dim texts As New List(Of String)
        For Each column As CDataColumn In objActivity.DataColumns
            texts.Add(column.ColumnHeader)
            For Each item As CDataItem In column.DataItems
                texts.Add(item.Question & "|" & item.Answer)
            Next
        Next
        Return texts
    End Function

    <Fact>
    Public Sub SavedFileOpensAgainWithTheSameContent()
        Dim objWorkspace As Workspace = Ui.Workspace()
        Dim saved As Activity = ActivityTreeTests.OpenFromTree("Number Recognition")
        Dim filePath As String = TempFile(".bng")
        Dim dirtyAfterFailedSave As Boolean
        Ui.Run(Sub()
                   With saved.AcquireActivityLayoutSettings()
                       .TextBoxHeader.Text = "Room 12"
                       .ComboBoxCardLayout.SelectedIndex = .ComboBoxCardLayout.Items.Count - 1
                   End With
                   ' A save into a folder that does not exist fails with a message and keeps the
                   ' changes marked unsaved.
                   Ui.Answer(DialogResult.OK)
                   ' TempFile("") names a folder that does not exist, so this save cannot succeed.
                   saved.SaveActivityData(Path.Combine(TempFile(""), "missing.bng"))
                   ' The dirty flag is read straight after the failed save, before the real save
                   ' below.
                   dirtyAfterFailedSave = saved.ActivityIsDirty
                   saved.SaveActivityData(filePath)
                   objWorkspace.OpenWithFile(filePath)
               End Sub)

        Assert.True(dirtyAfterFailedSave)
        Dim opened As Activity = objWorkspace.ActiveActivity
        ' Opening a saved file gives an Edit tab, titled with the file name and starting clean.
        Assert.IsType(Of EditModeActivity)(opened)
        Assert.Equal(Path.GetFileName(filePath), opened.ActivityTitle)
        Assert.False(opened.ActivityIsDirty)
        Assert.Equal(Items(saved), Items(opened))
        Assert.Equal("Room 12", opened.AcquireActivityLayoutSettings().TextBoxHeader.Text)
        Assert.Equal(saved.AcquireActivityLayoutSettings().ComboBoxCardLayout.Text, opened.AcquireActivityLayoutSettings().ComboBoxCardLayout.Text)
        ' The saved header text reaches the document's first page as well as the text box.
        Assert.Equal("Room 12", opened.Document.Pages(0).Header.Text)
    End Sub

    <Fact>
    Public Sub FileThatIsNotABingoDocumentIsRefused()
        Dim objWorkspace As Workspace = Ui.Workspace()
        Dim filePath As String = TempFile(".bng")
        ' Plain text with a .bng extension is used, so the refusal rests on the content, not the
        ' name.
        File.WriteAllText(filePath, "not a bingo document")
        Dim shown As Integer = Ui.DialogsShown.Count
        Ui.Answer(DialogResult.OK)
        Ui.Run(Sub() objWorkspace.OpenWithFile(filePath))
        ' Exactly one dialog is added, and no tab is checked here.
        Assert.Equal(shown + 1, Ui.DialogsShown.Count)
    End Sub

    <Fact>
    Public Sub ClosingAChangedTabAsksFirst()
        Dim objWorkspace As Workspace = Ui.Workspace()
        Dim objActivity As Activity = ActivityTreeTests.OpenFromTree("Custom")
        Dim tabs As Integer = objWorkspace.TabControl.TabPages.Count
        Dim shown As Integer = Ui.DialogsShown.Count
        ' A Custom activity opened from the tree starts out dirty, so closing it raises the
        ' prompt.
        Assert.True(objActivity.ActivityIsDirty)

        ' Cancel keeps the tab and its activity.
        Ui.Answer(DialogResult.Cancel)
        Ui.Run(Sub() objWorkspace.CloseToolStripMenuItem.PerformClick())
        Assert.Equal(tabs, objWorkspace.TabControl.TabPages.Count)
        Assert.Contains(objActivity, objWorkspace.Activities)

        ' No closes it without saving.
        Ui.Answer(DialogResult.No)
        Ui.Run(Sub() objWorkspace.CloseToolStripMenuItem.PerformClick())
        Assert.Equal(tabs - 1, objWorkspace.TabControl.TabPages.Count)
        Assert.DoesNotContain(objActivity, objWorkspace.Activities)
        ' Two entries are added, one prompt for each close attempt.
        Assert.Equal(shown + 2, Ui.DialogsShown.Count)

        ' A file handed on twice by later starts opens two tabs of one title. Closing the second
        ' keeps the first.
        Dim filePath As String = TempFile(".bng")
        Dim first As Activity = Nothing
        Dim second As Activity = Nothing
        Ui.Run(Sub()
                   objActivity.SaveActivityData(filePath)
                   objWorkspace.OpenWithFile(filePath)
                   first = objWorkspace.ActiveActivity
                   ' The same file opened twice gives two tabs, and the second one is active when
                   ' Close is clicked.
                   objWorkspace.OpenWithFile(filePath)
                   second = objWorkspace.ActiveActivity
                   objWorkspace.CloseToolStripMenuItem.PerformClick()
               End Sub)
        Assert.Contains(first, objWorkspace.Activities)
        Assert.DoesNotContain(second, objWorkspace.Activities)
    End Sub

    ''' <summary>Prints the activity through the Print command into page images.</summary>
    Private Shared Function PrintedPages(ByVal name As String) As List(Of Bitmap)
        Dim objWorkspace As Workspace = Ui.Workspace()
        Dim objActivity As Activity = ActivityTreeTests.OpenFromTree(name)
        ' PreviewPrintController renders the pages into images instead of sending them to a
        ' printer.
        Dim preview As New PreviewPrintController
        Dim pages As New List(Of Bitmap)
        Ui.Run(Sub()
                   objActivity.Document.MyPrintDoc.PrintController = preview
                   ' The answers are given in the order the dialogs come; Roman Numerals has no
                   ' evaluation notice.
                   If name <> "Roman Numerals" Then Ui.Answer(DialogResult.OK) ' the evaluation notice
                   Ui.Answer(DialogResult.OK) ' the print dialog
                   objWorkspace.PrintToolStripMenuItem.PerformClick()
                   For Each info As PreviewPageInfo In preview.GetPreviewPageInfo()
                       ' Each preview image is copied into a new Bitmap.
                       pages.Add(New Bitmap(info.Image))
                   Next
               End Sub)
        Return pages
    End Function

    ''' <summary>
    ''' The banner is large dim grey text; other text leaves only a few dim grey edge pixels.
    ''' </summary>
    Private Shared Function BannerPixels(ByVal page As Bitmap) As Integer
        Dim count As Integer
        ' Every other pixel in each direction is sampled, a quarter of the page. Only exact
        ' DimGray matches count, so blended edge shades are left out.
        For x As Integer = 0 To page.Width - 1 Step 2
            For y As Integer = 0 To page.Height - 1 Step 2
                If page.GetPixel(x, y).ToArgb() = Color.DimGray.ToArgb() Then count += 1
            Next
        Next
        Return count
    End Function

    <Fact>
    Public Sub StandardPapersReportedAsCustomGetTheirKind()
        Dim settings As New PrinterSettings
        PrintAdjust.FixPrinterSettings(settings)
        ' First throws if no paper is named A4.
        Dim a4 As PaperSize = settings.PaperSizes.Cast(Of PaperSize)().First(Function(paper) paper.PaperName = "A4")
        Assert.Equal(PaperKind.A4, a4.Kind)
        ' At least one paper stays Custom, so only standard sizes are given a kind.
        Assert.Contains(settings.PaperSizes.Cast(Of PaperSize)(), Function(paper) paper.Kind = PaperKind.Custom)
    End Sub

    <Fact>
    Public Sub PageSetupCancelledAfterLandscapeChangesNothing()
        Dim objWorkspace As Workspace = Ui.Workspace()
        Dim objActivity As Activity = ActivityTreeTests.OpenFromTree("Traditional Bingo")
        Dim landscape As Boolean = objActivity.Document.MyPrintDoc.DefaultPageSettings.Landscape
        Dim width As Integer = objActivity.Document.PageWidth
        Dim shown As Integer = Ui.DialogsShown.Count
        Ui.Act(Sub(dialog)
                   ' The dialog's controls are found by name; the orientation is flipped and the
                   ' dialog is then cancelled.
                   CType(dialog.Controls.Find("radio_landscape", True)(0), RadioButton).Checked = Not landscape
                   CType(dialog.Controls.Find("button_cancel", True)(0), Button).PerformClick()
               End Sub)
        Ui.Answer(DialogResult.OK) ' a message about the paper, which must not come
        Ui.Run(Sub() objWorkspace.PageSetupToolStripMenuItem.PerformClick())
        Ui.ForgetAnswers()
        ' Only one dialog was added, the page setup itself, so the paper message never came.
        Assert.Equal(shown + 1, Ui.DialogsShown.Count)
        Assert.Equal(landscape, objActivity.Document.MyPrintDoc.DefaultPageSettings.Landscape)
        ' The orientation and page width match the values recorded before the dialog.
        Assert.Equal(width, objActivity.Document.PageWidth)
    End Sub

    <Fact>
    Public Sub TrialPrintsCarryTheBannerExceptRomanNumerals()
        Dim bingoPages As List(Of Bitmap) = PrintedPages("Traditional Bingo")
        ' The evaluation notice was shown, and the banner flag is set for this print.
        Assert.True(GlobalVariables.MyGlobalVariables.PrintWithBanner)
        Assert.Contains("FormEvaluation", String.Join(",", Ui.DialogsShown))
        Assert.NotEmpty(bingoPages)
        ' Over 500 sampled DimGray pixels per page means the large banner text is present.
        Assert.All(bingoPages, Sub(page) Assert.True(BannerPixels(page) > 500))

        Dim romanPages As List(Of Bitmap) = PrintedPages("Roman Numerals")
        Assert.False(GlobalVariables.MyGlobalVariables.PrintWithBanner)
        Assert.NotEmpty(romanPages)
        ' Below 500 on every page means only the edge pixels of ordinary text.
        Assert.All(romanPages, Sub(page) Assert.True(BannerPixels(page) < 500))
    End Sub

End Class
