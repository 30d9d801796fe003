Imports System.Xml.Serialization

''' <summary>The View and Format commands.</summary>
Public Class ViewFormatTests

    <Fact>
    Public Sub SheetViewsAndPagesMoveWithinTheDocument()
        Dim objWorkspace As Workspace = Ui.Workspace()
        Dim objActivity As Activity = ActivityTreeTests.OpenFromTree("Traditional Bingo")
        ' All steps run inside one Run because they click and read controls on the forms' thread.
        Ui.Run(Sub()
                   With objWorkspace
                       .CallSheetsToolStripMenuItem.PerformClick()
                       Assert.Equal("callpage", objActivity.Document.Pages(objActivity.Document.CurrentPage).PageType)
                       Assert.True(.CallSheetsToolStripButton.Checked)
                       Assert.False(.CardSheetsToolStripMenuItem.Checked)

                       ' Page indexes are zero-based, so a document of 6 pages has its last page
                       ' at index 5.
                       Dim lastPage As Integer = objActivity.Document.Pages.Count - 1
                       .LastPageToolStripButton.PerformClick()
                       Assert.Equal(lastPage, objActivity.Document.CurrentPage)
                       ' The navigation commands at the ends of the document are disabled: Next on
                       ' the last page and Previous on the first.
                       Assert.False(.NextPageToolStripMenuItem.Enabled)
                       .FirstPageToolStripMenuItem.PerformClick()
                       Assert.Equal(0, objActivity.Document.CurrentPage)
                       Assert.False(.PreviousPageToolStripButton.Enabled)
                       .NextPageToolStripButton.PerformClick()
                       Assert.Equal(1, objActivity.Document.CurrentPage)
                       ' The status label counts from one, so index 1 shows "Page 2 of N", where N
                       ' is lastPage + 1.
                       Assert.Equal("Page 2 of " & (lastPage + 1), .ToolStripStatusLabelPage.Text)

                       ' Switching back to card sheets returns to page 0.
                       .CardSheetsToolStripButton.PerformClick()
                       Assert.Equal(0, objActivity.Document.CurrentPage)
                       Assert.True(.CardSheetsToolStripMenuItem.Checked)
                   End With
               End Sub)
    End Sub

    <Fact>
    Public Sub ZoomChangesThePageSizeWithinItsSteps()
        Dim objWorkspace As Workspace = Ui.Workspace()
        Dim objActivity As Activity = ActivityTreeTests.OpenFromTree("Roman Numerals")
        Ui.Run(Sub()
                   ' The page width is captured at the starting zoom so it can be compared after
                   ' zooming in and out.
                   Dim page As PictureBox = objActivity.AcquirePictureBoxPage()
                   Dim width As Integer = page.Width
                   objWorkspace.ZoomInToolStripButton.PerformClick()
                   ' The third argument is a precision, so the values are compared rounded to
                   ' three decimal places.
                   Assert.Equal(0.6F, objActivity.Document.Zoom, 3)
                   Assert.True(page.Width > width)
                   Assert.Equal("60%", objWorkspace.ZoomToolStripComboBox.Text)

                   objWorkspace.ZoomToolStripComboBox.SelectedItem = "30%"
                   Assert.Equal(0.3F, objActivity.Document.Zoom, 3)
                   Assert.True(page.Width < width)
                   ' Zooming out from 30% and zooming in from 100% leave the zoom unchanged. The
                   ' test treats these as the lowest and highest steps.
                   objWorkspace.ZoomOutToolStripMenuItem.PerformClick()
                   Assert.Equal(0.3F, objActivity.Document.Zoom, 3)

                   objWorkspace.ZoomToolStripComboBox.SelectedItem = "100%"
                   objWorkspace.ZoomInToolStripMenuItem.PerformClick()
                   Assert.Equal(1.0F, objActivity.Document.Zoom, 3)
               End Sub)
    End Sub

    <Fact>
    Public Sub FontAndLineWidthReachTheShownPageTypeAndAreSaved()
        Dim objWorkspace As Workspace = Ui.Workspace()
        Dim objActivity As Activity = ActivityTreeTests.OpenFromTree("Number Recognition")
        ' A fresh GUID gives the .bng file a name that no earlier run has used.
        Dim filePath As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".bng")
        Ui.Run(Sub()
                   With objWorkspace
                       ' These settings are made while a card sheet is shown, so they are expected
                       ' on CardPageFont, CardPageLineWidth and the first page's font.
                       .FontSizeToolStripComboBox.SelectedItem = "28"
                       .FontBoldToolStripButton.PerformClick()
                       .Points3ToolStripMenuItem.PerformClick()
                       Assert.Equal(28.0F, objActivity.Document.CardPageFont.Size)
                       Assert.True(objActivity.Document.CardPageFont.Bold)
                       Assert.Equal(3.0F, objActivity.Document.CardPageLineWidth)
                       Assert.Equal(28.0F, objActivity.Document.Pages(0).Font.Size)

                       ' On a call sheet the width goes to the call pages only.
                       .CallSheetsToolStripButton.PerformClick()
                       ' On a call sheet the 2-point width goes only to the call pages. The card
                       ' width stays at 3, and the call font must not have picked up size 28.
                       .LineWidthPoints2ToolStripMenuItem.PerformClick()
                       Assert.Equal(2.0F, objActivity.Document.CallPageLineWidth)
                       Assert.Equal(3.0F, objActivity.Document.CardPageLineWidth)
                       Assert.NotEqual(28.0F, objActivity.Document.CallPageFont.Size)

                       ' The activity is saved and reopened from the same file. The reopened
                       ' activity becomes active and is checked after Run returns.
                       objActivity.SaveActivityData(filePath)
                       .OpenWithFile(filePath)
                   End With
               End Sub)
        Dim opened As Activity = objWorkspace.ActiveActivity
        Assert.Equal(28.0F, opened.Document.CardPageFont.Size)
        Assert.True(opened.Document.CardPageFont.Bold)
        Assert.Equal(3.0F, opened.Document.CardPageLineWidth)
    End Sub

    <Fact>
    Public Sub LargeToolbarButtonsAreKeptInTheSettingsFile()
        Dim objWorkspace As Workspace = Ui.Workspace()
        Dim saved As AppSettings = Nothing
        Ui.Run(Sub()
                   ' The toggle is checked against the current value, because earlier tests may
                   ' have changed the setting.
                   Dim large As Boolean = objWorkspace.AppSettings.LargeToolStripIcons
                   objWorkspace.LargeToolbarButtonsToolStripMenuItem.PerformClick()
                   Assert.Equal(Not large, objWorkspace.AppSettings.LargeToolStripIcons)
                   ' Icons are scaled to 24 pixels when large and 16 otherwise. For example,
                   ' starting small, one click gives 24.
                   Assert.Equal(If(large, 16, 24), objWorkspace.ToolStripWorkspace.ImageScalingSize.Width)
                   ' SaveUserSettings is not public, so it is reached through reflection.
                   Ui.CallPrivate(objWorkspace, "SaveUserSettings")
                   Using reader As New StreamReader(Path.Combine(objWorkspace.ApplicationDataFolder, "appsettings.xml"))
                       saved = CType(New XmlSerializer(GetType(AppSettings)).Deserialize(reader), AppSettings)
                   End Using
                   ' A second click restores the starting size for later tests, while the copy
                   ' already read from the file still shows the toggled value.
                   objWorkspace.LargeToolbarButtonsToolStripMenuItem.PerformClick()
                   Assert.Equal(Not large, saved.LargeToolStripIcons)
               End Sub)
    End Sub

    <Fact>
    Public Sub PaneWidthAndWindowSizeComeBackOnTheNextStart()
        Dim objWorkspace As Workspace = Ui.Workspace()
        Ui.Run(Sub()
                   objWorkspace.PanelActivities.Width = 240
                   objWorkspace.Size = New Size(900, 600)
                   ' The settings are saved first so that the new window created below reads these
                   ' values when it is shown.
                   Ui.CallPrivate(objWorkspace, "SaveUserSettings")
                   ' The second window is disposed at the end of Using, so only the shared window
                   ' stays open.
                   Using nextStart As New Workspace()
                       nextStart.Show()
                       Assert.Equal(240, nextStart.PanelActivities.Width)
                       Assert.Equal(New Size(900, 600), nextStart.Size)
                   End Using
               End Sub)
    End Sub

End Class
