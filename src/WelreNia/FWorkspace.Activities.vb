' Manages the lifecycle of the workspace's activity tabs and persists user settings when the form
' closes. Each activity is a CActivity kept in the shared Activities collection, with
' ActiveActivity marking the one whose controls are shown, and tab titles serving as the key that
' links a tab to its activity. LoadActivity creates activities with per-kind counters and turns
' off AllowTabProcessing so the selection handler stays idle while it runs. Opening and Save As
' both load an "Edit" activity, apply the file's data with BlockToolbarEvents set, then call
' Generate. On closing, all activities are closed before the settings are written to XML.
#Region " Options "

Option Explicit On
Option Strict Off
Option Infer Off

#End Region

#Region " Imports "

Imports System.IO
Imports System.Security.AccessControl
Imports System.ComponentModel
Imports System.Xml.Serialization

#End Region

Namespace WelreNia

Partial Class FWorkspace
    Inherits System.Windows.Forms.Form

#Region " Variable Declarations "

#Region " Toolbar Counters "

#End Region

#End Region

#Region " Form Event Procedures "


#End Region

#Region " Procedures "

    ''' <summary>
    ''' Reports any failure through MExceptionHandler with the form's name, the same pattern every
    ''' Try block in this form follows.
    ''' </summary>
    Private Sub SetToolTips()
        Try
            ToolTips.SetToolTip(Me.picUpdateHeader, "Update Header")
        Catch ex As Exception
            MExceptionHandler.HandleException(Me.Name, ex)
        End Try
    End Sub

#End Region

#Region " Workspace Functions "

    ''' <summary>
    ''' Activities are closed first; the tree view, header and window properties that
    ''' SaveUserSettings reads afterwards are form controls, so they are still available.
    ''' </summary>
    Private Sub FWorkspace_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        CloseActivities()
        SaveUserSettings()
    End Sub

    ''' <summary>
    ''' After the loop Activities is set to Nothing, so nothing may enumerate it afterwards; it is
    ''' only called from the closing handler, just before the settings are saved.
    ''' </summary>
    Private Sub CloseActivities()
        Try
            Cursor.Current = Cursors.WaitCursor
            Me.tabWorkspace.Visible = False
            Me.pnlControlBase.Visible = False
            For Each activity As CActivity In Activities

                activity.Close()

            Next
            Activities = Nothing
            Cursor.Current = Cursors.Default
        Catch ex As Exception
            MExceptionHandler.HandleException(Me.Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Copies the window, header and tree state into AppSettings, then serializes the whole
    ''' AppSettings object to appsettings.xml, replacing any earlier file.
    ''' </summary>
    Private Sub SaveUserSettings()
        Try
            ' Stores the FormWindowState enum as its integer value (Normal 0, Minimized 1,
            ' Maximized 2). Height and Width are the current bounds, so a maximized window saves
            ' its maximized size.
            AppSettings.MainWindow.WindowState = CInt(Me.WindowState)
            AppSettings.MainWindow.Size.Height = Me.Height
            AppSettings.MainWindow.Size.Width = Me.Width
            AppSettings.MainWindow.Location.Left = Me.Left
            AppSettings.MainWindow.Location.Top = Me.Top
            AppSettings.Header.Text = Me.txtHeader.Text
            If pnlHeaderOpen.Visible = True Then
                AppSettings.Header.PanelVisible = True
            Else
                AppSettings.Header.PanelVisible = False
            End If
            ' Only root nodes are checked, by exact text. A folder that is missing or renamed
            ' leaves its saved flag at its previous value.
            For Each trnode As TreeNode In trviewActivities.Nodes
                If trnode.Text = "Mathematics" Then
                    If trnode.IsExpanded Then
                        AppSettings.Treeview.Folder1IsExpanded = True
                    Else
                        AppSettings.Treeview.Folder1IsExpanded = False
                    End If
                End If
                If trnode.Text = "Vocabulary" Then
                    If trnode.IsExpanded Then
                        AppSettings.Treeview.Folder2IsExpanded = True
                    Else
                        AppSettings.Treeview.Folder2IsExpanded = False
                    End If
                End If
            Next
            ' The StreamWriter is opened without append, so the file is overwritten. The
            ' serializer uses AppSettings' runtime type, so derived settings types serialize
            ' fully.
            Dim AppSettingsFilePath As String = Me.ApplicationDataFolder & "\appsettings.xml"
            Dim sw As New StreamWriter(AppSettingsFilePath)
            Dim xs As New XmlSerializer(AppSettings.GetType())
            xs.Serialize(sw, AppSettings)
            sw.Close()
        Catch ex As Exception
            MExceptionHandler.HandleException(Me.Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' A Start Page tab has no CActivity, so it is removed directly. Any other tab is unloaded
    ''' through ActiveActivity, which relies on the selected tab being the active activity.
    ''' </summary>
    Private Sub tabWorkspace_ClosePressed(ByVal sender As Object, ByVal e As System.EventArgs) Handles tabWorkspace.ClosePressed
        Try
            If Me.tabWorkspace.TabPages.Count > 0 Then
                If Me.tabWorkspace.TabPages.Item(Me.tabWorkspace.SelectedIndex).Title = "Start Page" Then
                    Me.tabWorkspace.TabPages.Remove(Me.tabWorkspace.TabPages.Item(Me.tabWorkspace.SelectedIndex))
                    If Me.tabWorkspace.TabPages.Count = 0 Then
                        Me.btnClose.Enabled = False
                    End If
                Else
                    UnloadActivity()
                End If
            End If
        Catch ex As Exception
            MExceptionHandler.HandleException(Me.Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Returns at once while AllowTabProcessing is False. Otherwise it hides the outgoing
    ''' activity's controls, then shows either the Start Page state or the activity whose title
    ''' matches the new tab. With no tabs left, the tab control is hidden.
    ''' </summary>
    Private Sub tabWorkspace_SelectionChanged(ByVal sender As Crownwood.DotNetMagic.Controls.TabControl, ByVal oldPage As Crownwood.DotNetMagic.Controls.TabPage, ByVal newPage As Crownwood.DotNetMagic.Controls.TabPage) Handles tabWorkspace.SelectionChanged
        Try
            If Me.AllowTabProcessing = True Then
                DeactivateActivity()
                If Me.tabWorkspace.TabPages.Count > 0 Then
                    If Me.tabWorkspace.TabPages.Item(Me.tabWorkspace.SelectedIndex).Title = "Start Page" Then
                        DisableToolbars()
                        Me.btnClose.Enabled = True
                        Me.lblStatusPage.Text = "Start Page"
                    Else
                        ActivateActivity(tabWorkspace.TabPages.Item(Me.tabWorkspace.SelectedIndex).Title)
                    End If
                Else
                    Me.tabWorkspace.Visible = False
                End If
            End If
        Catch ex As Exception
            MExceptionHandler.HandleException(Me.Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Builds the title from the kind's counter, then advances the counter. For example, if
    ''' _intRomanNumeralsCount holds 3, the title is "Roman Numerals 3" and the counter becomes 4,
    ''' so titles stay unique per kind. An unmatched name creates nothing and leaves ActiveActivity
    ''' unchanged, which callers use to detect that no activity was loaded.
    ''' </summary>
    Private Sub LoadActivity(ByVal strActivityName As String, ByVal strFileName As String, Optional ByVal strFilePath As String = "")
        Try
            Dim strTitle As String = ""

            If strActivityName Is Nothing Then
                Exit Sub
            End If
            ' Suppresses the SelectionChanged handler while the new activity is built and added.
            ' The Finally block restores it even if construction throws.
            Me.AllowTabProcessing = False
            DeactivateActivity()
            EnableToolbars()

            ' An empty header is replaced with a default before the activity is created.
            If Me.txtHeader.Text = "" Then
                Me.txtHeader.Text = "WelreNia"
            End If

            Select Case strActivityName
                Case Is = "Basic Facts and Operations"
                    strTitle = strActivityName & " " & Me._intBasicFactsCount
                    Dim activity As New CActivity(Me._intBasicFactsCount, strActivityName, strTitle)
                    Me._intBasicFactsCount += 1
                    Me.Activities.Add(activity)
                    Me.ActiveActivity = activity
                Case Is = "Roman Numerals"
                    strTitle = strActivityName & " " & Me._intRomanNumeralsCount
                    Dim activity As New CActivity(Me._intRomanNumeralsCount, strActivityName, strTitle)
                    Me._intRomanNumeralsCount += 1
                    Me.Activities.Add(activity)
                    Me.ActiveActivity = activity
                Case Is = "Number Recognition"
                    strTitle = strActivityName & " " & Me._intNumberRecognitionCount
                    Dim activity As New CActivity(Me._intNumberRecognitionCount, strActivityName, strTitle)
                    Me._intNumberRecognitionCount += 1
                    Me.Activities.Add(activity)
                    Me.ActiveActivity = activity
                Case Is = "Traditional Bingo"
                    strTitle = strActivityName & " " & Me._intTraditionalBingoCount
                    Dim activity As New CActivity(Me._intTraditionalBingoCount, strActivityName, strTitle)
                    Me._intTraditionalBingoCount += 1
                    Me.Activities.Add(activity)
                    Me.ActiveActivity = activity
                Case Is = "Synonyms"
                    strTitle = strActivityName & " " & Me._intSynonymCount
                    Dim activity As New CActivity(Me._intSynonymCount, strActivityName, strTitle)
                    Me._intSynonymCount += 1
                    Me.Activities.Add(activity)
                    Me.ActiveActivity = activity
                Case Is = "Antonyms"
                    strTitle = strActivityName & " " & Me._intAntonymCount
                    Dim activity As New CActivity(Me._intAntonymCount, strActivityName, strTitle)
                    Me._intAntonymCount += 1
                    Me.Activities.Add(activity)
                    Me.ActiveActivity = activity
                Case Is = "Literary Terms"
                    strTitle = strActivityName & " " & Me._intLiteraryTermsCount
                    Dim activity As New CActivity(Me._intLiteraryTermsCount, strActivityName, strTitle)
                    Me._intLiteraryTermsCount += 1
                    Me.Activities.Add(activity)
                    Me.ActiveActivity = activity
                Case Is = "French - English"
                    strTitle = strActivityName & " " & Me._intFrenchEnglishCount
                    Dim activity As New CActivity(Me._intFrenchEnglishCount, strActivityName, strTitle)
                    Me._intFrenchEnglishCount += 1
                    Me.Activities.Add(activity)
                    Me.ActiveActivity = activity
                Case Is = "Countries and Capitals"
                    strTitle = strActivityName & " " & Me._intCountriesCapitalsCount
                    Dim activity As New CActivity(Me._intCountriesCapitalsCount, strActivityName, strTitle)
                    Me._intCountriesCapitalsCount += 1
                    Me.Activities.Add(activity)
                    Me.ActiveActivity = activity
                Case Is = "Literary Terms"
                    strTitle = strActivityName & " " & Me._intLiteraryTermsCount
                    Dim activity As New CActivity(Me._intLiteraryTermsCount, strActivityName, strTitle)
                    Me._intLiteraryTermsCount += 1
                    Me.Activities.Add(activity)
                    Me.ActiveActivity = activity
                Case Is = "Custom"
                    strTitle = strActivityName & " " & Me._intCustomCount
                    Dim activity As New CActivity(Me._intCustomCount, strActivityName, strTitle)
                    Me._intCustomCount += 1
                    Me.Activities.Add(activity)
                    Me.ActiveActivity = activity
                ' With no file name the title is "Edit n"; otherwise the title is the file name
                ' (for example "quiz.bng") and the path is passed on, so a later Save writes back
                ' to that file. The Edit counter advances in both cases.
                Case Is = "Edit"
                    If strFileName = "" Then
                        strTitle = strActivityName & " " & Me._intEditCount
                    Else
                        strTitle = strFileName
                        strFilePath = strFilePath
                    End If
                    Dim activity As New CActivity(Me._intEditCount, strActivityName, strTitle, strFilePath)
                    Me._intEditCount += 1
                    Me.Activities.Add(activity)
                    Me.ActiveActivity = activity
            End Select

        Catch ex As Exception
            MExceptionHandler.HandleException(Me.Name, ex)
        Finally
            Me.AllowTabProcessing = True
        End Try
    End Sub

    ''' <summary>
    ''' The key is a tab title. Each activity with a matching ActivityTitle becomes active and has
    ''' its controls shown; if none matches, ActiveActivity stays as it was. MenuUpdate runs whether
    ''' or not a match was found.
    ''' </summary>
    Private Sub ActivateActivity(ByVal strKey As String)
        Try
            If Me.ActiveActivity Is Nothing Then
                Exit Sub
            End If
            ' The tab count is read from the form held by MStart.Workspace, not through Me.
            If MStart.Workspace.tabWorkspace.TabPages.Count <> 0 Then
                For Each activity As CActivity In Me.Activities
                    If activity.ActivityTitle = strKey Then
                        Me.ActiveActivity = activity
                        EnableToolbars()
                        Me.ActiveActivity.Controls.ShowControls()
                    End If
                Next
            End If
            MenuUpdate()
        Catch ex As Exception
            MExceptionHandler.HandleException(Me.Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Only hides the controls; ActiveActivity keeps its reference, so ActivateActivity's early
    ''' exit does not trigger afterwards.
    ''' </summary>
    Private Sub DeactivateActivity()
        Try
            If Me.ActiveActivity IsNot Nothing Then
                Me.ActiveActivity.Controls.HideControls()
            End If
        Catch ex As Exception
            MExceptionHandler.HandleException(Me.Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Follows the same branches as the tab control's close-button handler.
    ''' </summary>
    Private Sub CloseActivity()
        Try
            If Me.tabWorkspace.TabPages.Count > 0 Then
                If Me.tabWorkspace.TabPages.Item(Me.tabWorkspace.SelectedIndex).Title = "Start Page" Then
                    Me.tabWorkspace.TabPages.Remove(Me.tabWorkspace.TabPages.Item(Me.tabWorkspace.SelectedIndex))
                    If Me.tabWorkspace.TabPages.Count = 0 Then
                        Me.btnClose.Enabled = False
                    End If
                Else
                    UnloadActivity()
                End If
            End If
        Catch ex As Exception
            MExceptionHandler.HandleException(Me.Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Closes the active activity, then removes the first collection entry with the same title,
    ''' relying on titles being unique. The toolbar state is then set from the tabs that remain.
    ''' </summary>
    Private Sub UnloadActivity()
        Try
            If Me.ActiveActivity IsNot Nothing Then

                Dim strActivityName As String = Me.ActiveActivity.ActivityTitle

                Me.ActiveActivity.Close()

                For index As Integer = 0 To Me.Activities.Count - 1
                    If Me.Activities(index).ActivityTitle = strActivityName Then
                        Me.Activities.Remove(index)
                        Exit For
                    End If
                Next

                If Me.tabWorkspace.TabPages.Count = 0 Then
                    DisableToolbars()
                ElseIf Me.tabWorkspace.TabPages.Count = 1 And Me.tabWorkspace.TabPages.Item(0).Title = "Start Page" Then
                    DisableToolbars()
                    Me.btnClose.Enabled = True
                Else
                    MenuUpdate()
                End If
            End If
        Catch ex As Exception
            MExceptionHandler.HandleException(Me.Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' There is no Try here, so exceptions from SaveActivityData reach the caller. An activity
    ''' without a file path is routed to Save As.
    ''' </summary>
    Private Sub SaveActivity()
        If Me.ActiveActivity IsNot Nothing Then
            If Me.ActiveActivity.ActivityFilePath <> "" Then
                Me.ActiveActivity.SaveActivityData(Me.ActiveActivity.ActivityFilePath)
            Else
                SaveActivityAs()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Writes the active activity to the chosen file, then reopens that file as an "Edit" activity
    ''' titled with the file name. The originally active activity stays open alongside it.
    ''' AddExtension appends .bng when the user omits it.
    ''' </summary>
    Private Sub SaveActivityAs()
        Try
            If Me.ActiveActivity IsNot Nothing Then
                Dim sfd As New SaveFileDialog
                sfd.AddExtension = True
                sfd.Filter = "WelreNia File (*.bng)|*.bng"
                If sfd.ShowDialog = Windows.Forms.DialogResult.OK Then
                    Dim strFilePath As String = sfd.FileName
                    If strFilePath IsNot Nothing Then
                        Dim strActivityName As String = Path.GetFileName(strFilePath)

                        Me.ActiveActivity.SaveActivityData(strFilePath)

                        Dim index As Integer

                        ' Looks for an already open activity titled with the saved file's name. If
                        ' it is the active one, the data has already been written and no reload is
                        ' needed. If it is another activity, it is closed and removed so that the
                        ' reloaded activity's title stays unique.
                        For Each act As CActivity In Me.Activities
                            If act.ActivityTitle = strActivityName Then
                                If Me.ActiveActivity.ActivityTitle = act.ActivityTitle Then
                                    Exit Sub
                                Else
                                    act.Close()
                                    Me.Activities.Remove(index)
                                    Exit For
                                End If
                            End If
                            ' index counts positions until a match is found, giving the position
                            ' passed to Remove.
                            index += 1
                        Next

                        Me.LoadingSavedActivity = True
                        Me.LoadingActivity = True
                        Dim previousActivity As CActivity = Me.ActiveActivity
                        LoadActivity("Edit", strActivityName, strFilePath)
                        ' LoadActivity catches its own exceptions, so an unchanged ActiveActivity
                        ' is the only sign that no new activity was created.
                        If Me.ActiveActivity Is previousActivity Then
                            Exit Sub
                        End If
                        ' BlockToolbarEvents is set only around ApplyActivityData. Generate runs
                        ' after the saved data is in place, and the page picture is shown last.
                        BlockToolbarEvents = True
                        Me.ActiveActivity.ApplyActivityData(strFilePath)
                        BlockToolbarEvents = False
                        Me.ActiveActivity.Generate()
                        MenuUpdate()
                        Me.ActiveActivity.Controls.txtNumberOfPages.Focus()
                        Me.LoadingSavedActivity = False
                        Me.LoadingActivity = False
                        Me.ActiveActivity.Controls.picPage.Visible = True
                        Me.ActiveActivity.Controls.picPage.Refresh()
                    End If
                End If
            End If
        Catch ex As Exception
            MExceptionHandler.HandleException(Me.Name, ex)
        Finally
            ' Runs on every path, including the early Exit Sub and exceptions, so none of these
            ' flags can stay set.
            BlockToolbarEvents = False
            Me.LoadingSavedActivity = False
            Me.LoadingActivity = False
        End Try
    End Sub

    ''' <summary>
    ''' Loads a .bng file into a new "Edit" activity, following the same sequence as the reload in
    ''' Save As.
    ''' </summary>
    Private Sub OpenActivity()
        Dim strFilePath As String = ""
        Dim strActivityName As String = ""

        Try
            Dim ofd As New OpenFileDialog
            ofd.Filter = "WelreNia File (*.bng)|*.bng"
            If ofd.ShowDialog = Windows.Forms.DialogResult.OK Then
                strFilePath = ofd.FileName
                If strFilePath IsNot Nothing Then
                    ' Only the file name is compared with open titles, so "C:\a\quiz.bng" and
                    ' "D:\b\quiz.bng" both give "quiz.bng"; the second is reported as already
                    ' open.
                    strActivityName = Path.GetFileName(strFilePath)
                    For Each activity As CActivity In Me.Activities
                        If activity.ActivityTitle = strActivityName Then
                            MessageBox.Show("File is already open.", "Open", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            Exit Sub
                        End If
                    Next
                    ' The loading flags are set before LoadActivity runs and are cleared both on
                    ' success and in Finally.
                    Me.LoadingSavedActivity = True
                    Me.LoadingActivity = True
                    Dim previousActivity As CActivity = Me.ActiveActivity
                    LoadActivity("Edit", strActivityName, strFilePath)
                    If Me.ActiveActivity Is previousActivity Then
                        Exit Sub
                    End If
                    BlockToolbarEvents = True
                    Me.ActiveActivity.ApplyActivityData(strFilePath)
                    BlockToolbarEvents = False
                    Me.ActiveActivity.Generate()
                    MenuUpdate()
                    Me.ActiveActivity.Controls.txtNumberOfPages.Focus()
                    Me.LoadingSavedActivity = False
                    Me.LoadingActivity = False
                    Me.ActiveActivity.Controls.picPage.Visible = True
                    Me.ActiveActivity.Controls.picPage.Refresh()
                End If
            End If
        Catch ex As Exception
            MExceptionHandler.HandleException(Me.Name, ex)
        Finally
            BlockToolbarEvents = False
            Me.LoadingSavedActivity = False
            Me.LoadingActivity = False
        End Try
    End Sub


#End Region

End Class

End Namespace
