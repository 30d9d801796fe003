''' <summary>The Tools commands: Generate, Edit Mode and Options.</summary>
Public Class ToolsTests

    Private Shared Function CardTexts(ByVal objActivity As Activity) As String
        Return String.Join(",", ActivityTreeTests.CardColumns(objActivity).Select(Function(column) String.Join(",", column)))
    End Function

    <Fact>
    Public Sub GenerateDealsNewCardsFromTheSameSettings()
        Dim objWorkspace As Workspace = Ui.Workspace()
        Dim objActivity As Activity = ActivityTreeTests.OpenFromTree("Traditional Bingo")
        ' The cards are snapshotted before Generate so the test can check that new cards were
        ' dealt while the page count stayed the same.
        Dim before As String = CardTexts(objActivity)
        Dim pages As Integer = objActivity.Document.Pages.Count
        ' Ui.Run performs the click on the forms' thread and rethrows anything thrown there as a
        ' TargetInvocationException.
        Ui.Run(Sub() objWorkspace.GenerateToolStripButton.PerformClick())
        Assert.NotEqual(before, CardTexts(objActivity))
        Assert.Equal(pages, objActivity.Document.Pages.Count)
    End Sub

    <Fact>
    Public Sub EditModeOpensAnEditTabWithTheSameData()
        Dim objWorkspace As Workspace = Ui.Workspace()
        Dim objActivity As Activity = ActivityTreeTests.OpenFromTree("Antonyms")
        ' The click runs on the forms' thread, so ActiveActivity is read only after Run has
        ' returned.
        Ui.Run(Sub() objWorkspace.OpenInEditModeToolStripMenuItem.PerformClick())
        Dim edit As Activity = objWorkspace.ActiveActivity
        Assert.IsType(Of EditModeActivity)(edit)
        Assert.StartsWith("Edit ", objWorkspace.TabControl.SelectedTab.Title)
        ' Question|answer strings are compared as ordered sequences, so the edit tab must hold the
        ' same items in the same order, not just the same set.
        Assert.Equal(objActivity.DataColumns.SelectMany(Function(c) c.DataItems).Select(Function(i) i.Question & "|" & i.Answer),
                     edit.DataColumns.SelectMany(Function(c) c.DataItems).Select(Function(i) i.Question & "|" & i.Answer))
        ' The original activity must stay open beside the new edit tab.
        Assert.Contains(objActivity, objWorkspace.Activities)
    End Sub

    <Fact>
    Public Sub OptionsChooseTheOperatorSymbolsOfBasicFacts()
        Dim objWorkspace As Workspace = Ui.Workspace()
        ' The answer is queued before the menu click because Run waits until the modal Options
        ' dialog closes. Ui's timer hands the dialog to this action, and clicking OK is what
        ' closes it.
        Ui.Act(Sub(dialog)
                   Dim options As FOptions = CType(dialog, FOptions)
                   ' The test expects these second choices to turn the division and multiplication
                   ' symbols into ':' and '·' in place of '÷' and '×'.
                   options.optDivision2.Checked = True
                   options.optMultiplication2.Checked = True
                   options.btnOK.PerformClick()
               End Sub)
        Ui.Run(Sub() objWorkspace.OptionsToolStripMenuItem.PerformClick())
        Dim objActivity As BasicFactsActivity = CType(ActivityTreeTests.OpenFromTree("Basic Facts and Operations"), BasicFactsActivity)
        Dim questions As String = ""
        Ui.Run(Sub()
                   ' With only multiplication and division ticked, the generated questions use
                   ' just the two operators whose symbols were changed.
                   objActivity.ActivityUI.CheckBoxAddition.Checked = False
                   objActivity.ActivityUI.CheckBoxSubtraction.Checked = False
                   objActivity.ActivityUI.CheckBoxMultiplication.Checked = True
                   objActivity.ActivityUI.CheckBoxDivision.Checked = True
                   objActivity.Generate()
                   ' The questions are copied into an outer variable so the assertions can run
                   ' after Run returns.
                   questions = String.Join(" ", objActivity.Operations.Select(Function(o) o.Question))
                   ' Put the usual symbols back for the other tests.
                   objWorkspace.AppSettings.Operators.Division = "÷"
                   objWorkspace.AppSettings.Operators.Multiplication = "×"
               End Sub)
        Assert.Contains("·", questions)
        Assert.Contains(":", questions)
        Assert.DoesNotContain("×", questions)
        Assert.DoesNotContain("÷", questions)
    End Sub

    <Fact>
    Public Sub ResetsDeleteTheSettingsFilesTheProgramReads()
        Dim objWorkspace As Workspace = Ui.Workspace()
        Dim folder As String = objWorkspace.ApplicationDataFolder
        Dim appSettings As String = Path.Combine(folder, "appsettings.xml")
        Dim activitySettings As String = Path.Combine(folder, "roman numerals.xml")
        ' Both files are written first so each reset has a file to delete. Their contents are
        ' minimal XML.
        File.WriteAllText(appSettings, "<AppSettings />")
        File.WriteAllText(activitySettings, "<ActivitySettings />")
        Try
            Ui.Act(Sub(dialog)
                       ' A worksheet-settings reset must delete the per-activity file and leave
                       ' appsettings.xml in place.
                       CType(dialog, FOptions).chkWorksheetSettings.Checked = True
                       CType(dialog, FOptions).btnOK.PerformClick()
                   End Sub)
            Ui.Run(Sub() objWorkspace.OptionsToolStripMenuItem.PerformClick())
            Assert.False(File.Exists(activitySettings))
            Assert.True(File.Exists(appSettings))

            Ui.Act(Sub(dialog)
                       ' An application-settings reset must delete appsettings.xml and set
                       ' BlockAppSettingsSave.
                       CType(dialog, FOptions).chkApplicationSettings.Checked = True
                       CType(dialog, FOptions).btnOK.PerformClick()
                   End Sub)
            Ui.Run(Sub() objWorkspace.OptionsToolStripMenuItem.PerformClick())
            Assert.False(File.Exists(appSettings))
            Assert.True(GlobalVariables.MyGlobalVariables.BlockAppSettingsSave)
        Finally
            ' The flag is a shared global, so it is cleared in Finally to keep later tests from
            ' starting with it set.
            GlobalVariables.MyGlobalVariables.BlockAppSettingsSave = False
        End Try
    End Sub

End Class
