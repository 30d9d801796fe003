#Region " Option Statements "
Option Explicit On 
Option Strict On
#End Region

Imports System.Collections.ObjectModel
Imports System.ComponentModel
Imports System.IO
Imports System.Xml
Imports System.Xml.Serialization

Namespace ZallaLor
Partial Friend Class Workspace
    Inherits System.Windows.Forms.Form

#Region " Class Level Declarations "

#End Region

#Region " Properties "

    Public Property AppSettings() As AppSettings
        Get
            Return _objAppSettings
        End Get
        Set(ByVal Value As AppSettings)
            _objAppSettings = Value
        End Set
    End Property

    Public Property ActiveActivity() As Activity
        Get
            Return _activeActivity
        End Get
        Set(ByVal Value As Activity)
            _activeActivity = Value
        End Set
    End Property

    Public Property Activities() As Collection(Of Activity)
        Get
            Return _activities
        End Get
        Set(ByVal Value As Collection(Of Activity))
            _activities = Value
        End Set
    End Property

    ''' <summary>
    ''' While this is False, SelectionChanged ignores tab switches.
    ''' </summary>
    Public Property AllowTabProcessing() As Boolean
        Get
            Return _blnAllowTabProcessing
        End Get
        Set(ByVal Value As Boolean)
            _blnAllowTabProcessing = Value
        End Set
    End Property

    Public Property ApplicationDataFolder() As String
        Get
            Return _strApplicationDataFolder
        End Get
        Set(ByVal Value As String)
            _strApplicationDataFolder = Value
        End Set
    End Property

    Public Property MyDocumentsFolder() As String
        Get
            Return _strMyDocumentsFolder
        End Get
        Set(ByVal Value As String)
            _strMyDocumentsFolder = Value
        End Set
    End Property

    Public Property LoadingActivity() As Boolean
        Get
            Return _blnLoadingActivity
        End Get
        Set(ByVal Value As Boolean)
            _blnLoadingActivity = Value
        End Set
    End Property

    Public Property LoadingSavedActivity() As Boolean
        Get
            Return _blnLoadingSavedActivity
        End Get
        Set(ByVal Value As Boolean)
            _blnLoadingSavedActivity = Value
        End Set
    End Property

    Public Property BlockToolbarEvents() As Boolean
        Get
            Return _blnBlockToolbarEvents
        End Get
        Set(ByVal value As Boolean)
            _blnBlockToolbarEvents = value
        End Set
    End Property


    Public Property ApplicationName() As String
        Get
            Return _strApplicationName
        End Get
        Set(ByVal value As String)
            _strApplicationName = value
        End Set
    End Property

    Public Property HelpFile() As String
        Get
            Return _strHelpFile
        End Get
        Set(ByVal value As String)
            _strHelpFile = value
        End Set
    End Property

#End Region

#Region " Loading and Setup "

    Private Sub Workspace_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The saved sizes are applied here, after the form is scaled for its font, so that they
        ' come back as they were left.
        GetUserSettings()

        'Menu/Toolbar setup
        SetupBars()

        'Setup the workspace
        LoadRoutines()

    End Sub

    Private Sub LoadRoutines()

        'Block events during initialization
        BlockToolbarEvents = True

        'Set Version
        If GlobalVariables.MyGlobalVariables.Trial Then
            Me.Text = My.Resources.stringWelreNia & " " & My.Resources.stringEvaluation
        End If

        'Set Datestamp
        ToolStripStatusLabelDate.Text = Today.ToLongDateString

        'Disable Menus
        DisableMenuItems()

        'Allow Tab Processing once everything is loaded
        AllowTabProcessing = True

        'Get the default printer settings and fix any bugs
        If Utilities.PrinterInstalled Then
            Dim objPrinterSettings As Printing.PrinterSettings
            objPrinterSettings = New Printing.PrinterSettings
            ' Printer failures are swallowed so that a bad printer setup never stops the window
            ' from loading.
            Try
                PrintAdjust.FixPrinterSettings(objPrinterSettings)
            Catch ex As Exception ' No default printer installed
            End Try
        End If

        'Check to see if we were launched to open a file
        If GlobalVariables.MyGlobalVariables.OpenWithFilePath <> "" Then
            If System.IO.File.Exists(GlobalVariables.MyGlobalVariables.OpenWithFilePath) Then
                OpenWithFile(GlobalVariables.MyGlobalVariables.OpenWithFilePath)
            End If
        End If

        'Allow Toobar events to fire
        BlockToolbarEvents = False

        'Set focus
        Me.Focus()

    End Sub

    ''' <summary>
    ''' This builds nested company and application folders under the user's ApplicationData folder,
    ''' creating each one only if it is missing. Settings are kept in the inner folder.
    ''' </summary>
    Private Sub GetFolderPaths()

        'Get the applications generic folder
        Dim strGenericApplicationDataFolder As String
        strGenericApplicationDataFolder = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData)

        'Create the company folder if it doesn't exist
        Dim strCompanyFolderPath As String
        strCompanyFolderPath = strGenericApplicationDataFolder & "\Brightpath Software"
        If Not System.IO.Directory.Exists(strCompanyFolderPath) Then
            System.IO.Directory.CreateDirectory(strCompanyFolderPath)
        End If

        'Create the application folder if it doesn't exist
        strCompanyFolderPath = strGenericApplicationDataFolder & "\Brightpath Software\WelreNia"
        If Not System.IO.Directory.Exists(strCompanyFolderPath) Then
            System.IO.Directory.CreateDirectory(strCompanyFolderPath)
        End If

        'Set our local workspace setting to the full path (the Application Folder)
        Me.ApplicationDataFolder = strCompanyFolderPath

        'Get the user's My Documents Folder
        Me.MyDocumentsFolder = Environment.GetFolderPath(Environment.SpecialFolder.Personal)

    End Sub

    Public Sub CheckDefaultFonts()
        ' The interface font and the worksheet font are each replaced by the fallback when the
        ' font is not installed or fails IsFontFullStyle.
        If Not Utilities.FontNameExists(Me.AppSettings.DefaultInterfaceFont) Then
            Me.AppSettings.DefaultInterfaceFont = Utilities.GetFullStyleSansSerifFont
        Else
            If Not Utilities.IsFontFullStyle(Me.AppSettings.DefaultInterfaceFont) Then
                Me.AppSettings.DefaultInterfaceFont = Utilities.GetFullStyleSansSerifFont
            End If
        End If
        If Not Utilities.FontNameExists(Me.AppSettings.DefaultWorksheetFont) Then
            Me.AppSettings.DefaultWorksheetFont = Utilities.GetFullStyleSansSerifFont
        Else
            If Not Utilities.IsFontFullStyle(Me.AppSettings.DefaultWorksheetFont) Then
                Me.AppSettings.DefaultWorksheetFont = Utilities.GetFullStyleSansSerifFont
            End If
        End If
    End Sub

    Private Sub SetupBars()

        'Set options for toolstrips
        ChangeToolStripIconSizes()

        'Add Zoom Values
        Dim ZoomLevels() As String = {"30%", "40%", "50%", "60%", "70%", "80%", "90%", "100%"}
        ZoomToolStripComboBox.Items.AddRange(ZoomLevels)

        'Add font sizes
        Dim FontSizes() As String = {"8", "9", "10", "11", "12", "14", "16", "18", "20", "22", "24", "26", "28", "36", "48", "72"}
        FontSizeToolStripComboBox.Items.AddRange(FontSizes)

        'Add the font names
        PopulateFontCombo()

    End Sub

    Private Sub PopulateFontCombo()

        'Get our installed font collection
        Dim MyInstalledFonts As New System.Drawing.Text.InstalledFontCollection

        'Add to the toolbar list
        Dim objFamily As System.Drawing.FontFamily
        For Each objFamily In MyInstalledFonts.Families
            FontToolStripComboBox.Items.Add(objFamily.Name)
        Next

    End Sub

    ''' <summary>
    ''' ApplicationDataFolder must already be set, because the settings file is read from it. The
    ''' tree nodes must exist before this runs for their expand state to be applied.
    ''' </summary>
    Public Sub GetUserSettings()

        'Get the path to the appsettings file
        Dim strFilePath As String
        strFilePath = ApplicationDataFolder & "\appsettings.xml"

        'Check to see if the file exists
        If System.IO.File.Exists(strFilePath) Then

            'Yes, Load it
            Dim objXmlTextReader As XmlTextReader
            objXmlTextReader = New XmlTextReader(strFilePath)
            ' With no resolver, the reader does not fetch external resources referenced from the
            ' settings file.
            objXmlTextReader.XmlResolver = Nothing

            Dim objXmlSerializer As XmlSerializer
            objXmlSerializer = New XmlSerializer(GetType(AppSettings))

            ' Any failure to read the settings file discards it and falls back to defaults. The
            ' reader is closed first because it still holds the file open, and the delete needs
            ' the file released.
            Try
                Me.AppSettings = CType(objXmlSerializer.Deserialize(objXmlTextReader), AppSettings)
                objXmlTextReader.Close()
            Catch ex As Exception 'Reset settings if there is an error (may mean we have a new/updated version)
                objXmlTextReader.Close()
                System.IO.File.Delete(strFilePath)
                Me.AppSettings = New AppSettings
            End Try

        Else

            'No, create a new settings object
            Me.AppSettings = New AppSettings()

        End If

        'Set the saved Window placement
        If (Me.AppSettings.MainWindow.WindowState = FormWindowState.Maximized) Then
            Me.WindowState = FormWindowState.Maximized
        Else
            Me.WindowState = FormWindowState.Normal
        End If

        'Set the form height and width
        Me.Height = Me.AppSettings.MainWindow.Size.Height
        Me.Width = Me.AppSettings.MainWindow.Size.Width
        Me.Left = Me.AppSettings.MainWindow.Location.Left
        Me.Top = Me.AppSettings.MainWindow.Location.Top

        'Set activities panel width
        Me.PanelActivities.Width = Me.AppSettings.ActivitiesPaneWidth

        'Large Toolbutton Graphics
        LargeToolbarButtonsToolStripMenuItem.Checked = Me.AppSettings.LargeToolStripIcons

        'Show the Start Page
        ShowStartPage()

        'Show or hide activities pane
        ShowHideActivitiesPane()

        'Set the treeview folder expand/collapse
        'note: right now, we aureGroupAct sorting on the folder name
        'this would be more appropriate if sorted based on an unique ID
        'for the folder
        For Each objNode As TreeNode In TreeViewActivities.Nodes
            If objNode.Text = "Mathematics" Then
                If Me.AppSettings.TreeView.Folder1IsExpanded Then
                    objNode.Expand()
                Else
                    objNode.Collapse()
                End If
            End If
            If objNode.Text = "Vocabulary" Then
                If Me.AppSettings.TreeView.Folder2IsExpanded Then
                    objNode.Expand()
                Else
                    objNode.Collapse()
                End If
            End If
            If objNode.Text = "Science" Then
                If Me.AppSettings.TreeView.Folder3IsExpanded Then
                    objNode.Expand()
                Else
                    objNode.Collapse()
                End If
            End If
            If objNode.Text = "Geography" Then
                If Me.AppSettings.TreeView.Folder4IsExpanded Then
                    objNode.Expand()
                Else
                    objNode.Collapse()
                End If
            End If
        Next

    End Sub

    Private Sub FWorkspace_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing

        'Set the mouse pointer
        Cursor.Current = Cursors.WaitCursor

        'Unload all activities and check if any activities are dirty
        e.Cancel = False
        ' The count is read once. Each CloseActivity call closes whichever tab is currently
        ' selected, so the loop runs once per tab that existed at the start. If one close is
        ' refused, closing stops and the form stays open. Tabs closed before that stay closed, and
        ' settings are not saved.
        For iIndex As Integer = 0 To TabControl.TabPages.Count - 1
            If CloseActivity() = False Then
                e.Cancel = True
                Return
            End If
        Next iIndex
        ' This is reached only when every tab closed without a cancel.
        Activities = Nothing

        'Save UserSettings
        If Not GlobalVariables.MyGlobalVariables.BlockAppSettingsSave Then
            SaveUserSettings()
        End If

        'Reset the mouse pointer
        Cursor.Current = Cursors.Default

    End Sub

    Private Sub SaveUserSettings()

        'Save window placement settings
        Me.AppSettings.MainWindow.WindowState = CType(Me.WindowState, Integer) 'Save Window Statue (Maximize, Normal, etc)
        ' Size and position are captured only in the normal state. A window closed while maximized
        ' keeps the last normal bounds, and GetUserSettings restores those bounds under the saved
        ' state.
        If Me.WindowState = FormWindowState.Normal Then 'Only capture normal size and position if we are in normal state
            Me.AppSettings.MainWindow.Size.Height = Me.Height ' Save Window Height
            Me.AppSettings.MainWindow.Size.Width = Me.Width ' Save Window Width
            Me.AppSettings.MainWindow.Location.Left = Me.Left ' Save Window Left postition
            Me.AppSettings.MainWindow.Location.Top = Me.Top ' Save Window Top position
        End If

        'Check the treeview folder state
        'note: right now, we aureGroupAct sorting on the folder name
        'this would be more appropriate if sorted based on an unique ID
        'for the folder
        For Each objNode As TreeNode In TreeViewActivities.Nodes
            If objNode.Text = "Mathematics" Then
                If objNode.IsExpanded Then
                    Me.AppSettings.TreeView.Folder1IsExpanded = True
                Else
                    Me.AppSettings.TreeView.Folder1IsExpanded = False
                End If
            End If
            If objNode.Text = "Vocabulary" Then
                If objNode.IsExpanded Then
                    Me.AppSettings.TreeView.Folder2IsExpanded = True
                Else
                    Me.AppSettings.TreeView.Folder2IsExpanded = False
                End If
            End If
            If objNode.Text = "Science" Then
                If objNode.IsExpanded Then
                    Me.AppSettings.TreeView.Folder3IsExpanded = True
                Else
                    Me.AppSettings.TreeView.Folder3IsExpanded = False
                End If
            End If
            If objNode.Text = "Geography" Then
                If objNode.IsExpanded Then
                    Me.AppSettings.TreeView.Folder4IsExpanded = True
                Else
                    Me.AppSettings.TreeView.Folder4IsExpanded = False
                End If
            End If
        Next

        'Preserve width of activities pane
        Me.AppSettings.ActivitiesPaneWidth = Me.PanelActivities.Width

        'Serialize AppSettings
        Dim strFilePath As String
        strFilePath = ApplicationDataFolder & "\appsettings.xml"

        Dim objStreamWriter As StreamWriter
        ' The settings file is overwritten each time the window closes.
        objStreamWriter = New StreamWriter(strFilePath)

        Dim objXmlSerializer As XmlSerializer
        objXmlSerializer = New XmlSerializer(Me.AppSettings.GetType)
        objXmlSerializer.Serialize(objStreamWriter, Me.AppSettings)
        objStreamWriter.Close()

    End Sub

#End Region

#Region " Page Load and Initialization "

    ''' <summary>
    ''' The result is ignored. A declined close simply leaves the tab open.
    ''' </summary>
    Private Sub TabControl_ClosePressed(ByVal sender As Object, ByVal e As EventArgs) Handles TabControl.ClosePressed

        CloseActivity()

    End Sub

    Private Sub TabControl_SelectionChanged(ByVal sender As Crownwood.DotNetMagic.Controls.TabControl, ByVal oldPage As Crownwood.DotNetMagic.Controls.TabPage, ByVal newPage As Crownwood.DotNetMagic.Controls.TabPage) Handles TabControl.SelectionChanged

        'Swap pages if allowed
        If AllowTabProcessing And (TabControl.TabPages.Count > 0) Then
            If TabControl.TabPages.Item(TabControl.SelectedIndex).Title = "Start Page" Then
                DisableMenuItems()
                ToolStripStatusLabelPage.Text = My.Resources.stringStartPage
            Else
                ActivateActivity(TabControl.TabPages.Item(TabControl.SelectedIndex).Title)
            End If
        End If

    End Sub

    Private Sub LoadActivity(ByVal activityName As String)

        'Load an activity within the workspace
        'note, this is notThe loading or opening a previously saved activity

        If Not activityName Is Nothing Then

            'Set the cursor
            Cursor.Current = Cursors.WaitCursor

            'Block events during initialization
            BlockToolbarEvents = True

            'Set flags
            LoadingActivity = True

            'Turn off tab handling
            AllowTabProcessing = False

            'Activate needed Toolbars
            EnableToolbars()

            'Create a new activty object
            Dim objNewActivity As Activity = Nothing

            'Assign the New Activity to be of the appropriate type and add it to the activities collection
            Select Case activityName

                Case "Basic Facts and Operations"

                    objNewActivity = New BasicFactsActivity(activityName)

                Case "Roman Numerals"

                    objNewActivity = New RomanNumeralsActivity(activityName)

                Case "Number Recognition"

                    objNewActivity = New NumberRecognitionActivity(activityName)

                Case "Traditional Bingo"

                    objNewActivity = New TraditionalBingoActivity(activityName)

                Case "Synonyms"

                    objNewActivity = New VocabularyActivity(activityName)

                Case "Antonyms"

                    objNewActivity = New VocabularyActivity(activityName)

                Case "Literary Terms"

                    objNewActivity = New VocabularyActivity(activityName)

                Case "French - English"

                    objNewActivity = New VocabularyActivity(activityName)

                Case "Countries and Capitals"

                    objNewActivity = New VocabularyActivity(activityName)

                Case "Literary Terms"

                    objNewActivity = New VocabularyActivity(activityName)

                Case "Dolch Sight Words"

                    objNewActivity = New VocabularyActivity(activityName)

                Case "Custom"

                    objNewActivity = New CustomActivity(activityName)

                Case "Periodic Table"

                    objNewActivity = New VocabularyActivity(activityName)

                Case "States and Capitals"

                    objNewActivity = New VocabularyActivity(activityName)

                Case "Past Tense"

                    objNewActivity = New VocabularyActivity(activityName)

                Case "Plurals"

                    objNewActivity = New VocabularyActivity(activityName)

                Case "Rhyming Words"

                    objNewActivity = New VocabularyActivity(activityName)

                ' Names without a case here open nothing. Tree node text reaches this method
                ' unchanged, so each selectable node's text must match a case exactly.
                Case Else
                    Exit Sub

            End Select

            'Add the new activity to the Activities collection
            Activities.Add(objNewActivity)

            'Set the Activity as the Activity Maintained by the UI
            ActiveActivity = objNewActivity

            'Add the new Tab and Set it as active
            Dim objNewTab As Crownwood.DotNetMagic.Controls.TabPage
            objNewTab = New Crownwood.DotNetMagic.Controls.TabPage ' Create a new Tab Page
            objNewTab.Name = ActiveActivity.ActivityTitle
            objNewTab.Title = ActiveActivity.ActivityTitle
            objNewTab.Controls.Add(ActiveActivity.AcquireActivityUI()) ' Add the activity UI to the tabbed pane
            objNewTab.TabStop = False
            TabControl.TabPages.Add(objNewTab) ' Add the new tab to the tab control
            TabControl.SelectedTab = objNewTab ' Activvate the new tab

            'Generate the Activity
            ActiveActivity.Generate()

            'Enable the close button
            CloseToolStripMenuItem.Enabled = True

            'Turn tab handling on again
            AllowTabProcessing = True

            'Update the menus
            MenuUpdate()

            'Set flags
            LoadingActivity = False

            'Allow toolbar events to fire
            BlockToolbarEvents = False

            'Reset the mouse pointer
            Cursor.Current = Cursors.Default

        End If

    End Sub

    Private Sub LoadActivityFromFile(ByVal fileName As String, ByVal filePath As String)

        'Block events during initialization
        BlockToolbarEvents = True

        'Set flags
        LoadingSavedActivity = True
        LoadingActivity = True

        'Turn off tab handling
        AllowTabProcessing = False

        'Activate needed Toolbars
        EnableToolbars()

        'Create a new activty object
        Dim objNewActivity As Activity = Nothing

        'Create a new edit mode activity ojbect while we don't know what type of activity it is
        objNewActivity = New EditModeActivity(fileName)

        'Set the file path so we can save to it
        objNewActivity.ActivityFilePath = filePath

        'Add the new activity to the collection
        Activities.Add(objNewActivity)

        'Set the Activity as the Activity Maintained by the UI
        ActiveActivity = objNewActivity

        'Add the new Tab and Set it as active
        Dim objNewTab As Crownwood.DotNetMagic.Controls.TabPage
        objNewTab = New Crownwood.DotNetMagic.Controls.TabPage ' Create a new Tab Page
        objNewTab.Name = ActiveActivity.ActivityTitle
        objNewTab.Title = ActiveActivity.ActivityTitle
        objNewTab.Controls.Add(ActiveActivity.AcquireActivityUI()) ' Add the activity UI to the tabbed pane
        objNewTab.TabStop = False
        TabControl.TabPages.Add(objNewTab) ' Add the new tab to the tab control
        TabControl.SelectedTab = objNewTab ' Activvate the new tab

        'Generate the Activity
        ActiveActivity.ApplyActivityData(filePath)
        ActiveActivity.Generate()
        ' This is cleared after the file's data is applied and the activity generated, so a
        ' freshly opened file counts as unchanged. Closing it without edits then gives no save
        ' prompt.
        ActiveActivity.ActivityIsDirty = False

        'Enable the close button
        CloseToolStripMenuItem.Enabled = True

        'Turn tab handling on again
        AllowTabProcessing = True

        'Update the menus
        MenuUpdate()

        'Set flags
        LoadingSavedActivity = False
        LoadingActivity = False

        'Allow Toobar events to fire
        BlockToolbarEvents = False

    End Sub

    Private Sub ActivateActivity(ByVal strKey As String)

        'Check to see if there is actually something to do
        If Not ActiveActivity Is Nothing Then
            ' Nothing happens, not even a menu update, while ActiveActivity is Nothing.
            If TabControl.TabPages.Count <> 0 Then
                For Each objActivity As Activity In Activities
                    ' Tabs and activities are linked only by title, and the tab title is the key
                    ' passed in. If several open activities share a title, the last match in
                    ' Activities becomes active.
                    If objActivity.ActivityTitle = strKey Then
                        ActiveActivity = objActivity
                        'Enable/Disable toobars
                        EnableToolbars()
                    End If
                Next
            End If

            'Update the menus
            MenuUpdate()
        End If

    End Sub

#End Region

#Region " Activity Close/Load/Save "

    ''' <summary>
    ''' This acts on the selected tab. The Start Page is removed without any prompt. With no tabs at
    ''' all, no result is assigned and the function returns False.
    ''' </summary>
    Private Function CloseActivity() As Boolean

        'Routine to unload the active activity (and check to see if it is dirty)

        If TabControl.TabPages.Count > 0 Then 'check to see if there is anything to process

            'Check to see if we have the start page selected
            If TabControl.TabPages.Item(TabControl.SelectedIndex).Title = "Start Page" Then

                'Close the open Tab
                TabControl.TabPages.Remove(TabControl.TabPages.Item(TabControl.SelectedIndex))

                'Signal that the processing was successful
                CloseActivity = True

            ElseIf OkToCloseActivity() Then

                'Close the open activity
                UnloadActivity()

                'Signal that the processing was successful
                CloseActivity = True

            Else

                'Signal that we shouldn't close this program yet
                CloseActivity = False

            End If

        End If

        'If there is no longer any title in the page control, empty the status bar date
        If TabControl.TabPages.Count = 0 Then
            ToolStripStatusLabelPage.Text = String.Empty
            CloseToolStripMenuItem.Enabled = False
        End If

    End Function

    Private Function OkToCloseActivity() As Boolean

        'Funtion to determine if it is ok to close the active activty

        'First check to see if the active activity has been changed
        If ActiveActivity Is Nothing Then Return True

        'Variable to hold the active activities title
        Dim strActivityName As String
        strActivityName = ActiveActivity.ActivityTitle

        'Check if the activity is dirty
        If Me.ActiveActivity.ActivityIsDirty Then
            'Yes, Prompt User to save
            Select Case MessageBox.Show(My.Resources.stringSaveChanges & strActivityName & "?", Application.ProductName, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1, Utilities.GetMessageBoxOptions)
                Case Windows.Forms.DialogResult.Yes
                    ' SaveActivityAs returns False when the dialog is cancelled. That blocks the
                    ' close, so changes are never lost through a cancelled save.
                    If Not SaveActivity() Then Return False ' chose to save -- but the user then changed their mind and canceled the save
                    Return True ' Chose to Save
                Case Windows.Forms.DialogResult.No
                    'clean up activity
                    Return True ' Do not save
                ' Cancel keeps the activity open, and the window close that triggered this is
                ' abandoned as well.
                Case Windows.Forms.DialogResult.Cancel
                    Return False ' Do not close wookbook
            End Select
        End If

        Return True

    End Function

    Private Sub UnloadActivity()

        'Routine to unload the active activity (assumes you have already checked to see if it is ok to close the workbook)

        If ActiveActivity Is Nothing Then Exit Sub

        'First, shut down the active activity
        ActiveActivity.Close()

        'Remove the activity from our activity collection of open activities
        For iActivityCount As Integer = 0 To Activities.Count - 1
            If Activities.Item(iActivityCount) Is ActiveActivity Then

                'Remove the activity from or collection of open activitys
                Activities.RemoveAt(iActivityCount) ' Removes the Activity from the Acivities collection
                ' This removes the selected tab, not a tab found by title. It assumes the selected
                ' tab belongs to ActiveActivity, which OkToCloseActivity has just checked.
                TabControl.TabPages.Remove(TabControl.TabPages.Item(TabControl.SelectedIndex)) ' Remove the tab page ofrom the tab control

                Exit For

            End If
        Next iActivityCount

        'Determine what should happen after we close the current activity
        If TabControl.TabPages.Count = 0 Then
            DisableMenuItems() ' Disable all the menu items if there are no currently opened packages
        ElseIf TabControl.TabPages.Count = 1 And TabControl.TabPages.Item(0).Title = "Start Page" Then
            DisableMenuItems() ' Disable all the menu items if only the start page is left
        Else
            MenuUpdate() ' Go to the next open activity and update the menu
        End If

    End Sub

    Private Function SaveActivity() As Boolean

        'Check to see if we are really alright doing stuff
        If ActiveActivity Is Nothing Then Return False

        'Save the active activity
        If Me.ActiveActivity.ActivityFilePath.Trim <> String.Empty Then

            'The activity is already present on the file server, just resave it
            ActiveActivity.SaveActivityData(ActiveActivity.ActivityFilePath)
            Return True

        Else

            Return SaveActivityAs()

        End If

    End Function

    ''' <summary>
    ''' This returns True once the dialog is confirmed, and False (the default) when the dialog is
    ''' cancelled.
    ''' </summary>
    Private Function SaveActivityAs() As Boolean

        If ActiveActivity Is Nothing Then Return False

        'Make the user pick a place to save/name the file
        Dim objSaveFileDialog As SaveFileDialog
        objSaveFileDialog = New SaveFileDialog
        With objSaveFileDialog
            .AddExtension = True
            .Filter = "WelreNia File (*.bng)|*.bng"

            If .ShowDialog = Windows.Forms.DialogResult.OK Then

                'Store and get the new file path
                Dim strFilePath As String = objSaveFileDialog.FileName
                If Not strFilePath Is Nothing Then

                    'Get the file name
                    Dim strFileName As String = System.IO.Path.GetFileName(strFilePath)

                    'Save the file
                    ActiveActivity.SaveActivityData(strFilePath)
                    ' The activity is retitled only after SaveActivityData returns. The activity
                    ' title and the tab's title and name must stay equal, because tab switching
                    ' and the already-open check both go by title.
                    ActiveActivity.ActivityTitle = strFileName
                    ActiveActivity.ActivityFilePath = strFilePath

                    'Rename Tab Key and Title
                    TabControl.SelectedTab.Title = strFileName
                    TabControl.SelectedTab.Name = strFileName

                End If

                Return True

            End If

        End With

    End Function

    Private Sub OpenActivity()

        'Set possible LeftRight variable
        Dim fileName As String = String.Empty

        'Create a new open file dialogue
        Dim theDialog As New OpenFileDialog()

        'Setup the open file dialogue
        theDialog.Filter = "WelreNia File (*.bng)|*.bng"

        'Load the open file dialogue
        If theDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then

            'Get the file name and location
            Dim filePath As String = theDialog.FileName
            If Not filePath Is Nothing Then

                'Get the file name
                fileName = System.IO.Path.GetFileName(filePath)

                'Check to see if it is already open
                For Each objWorkbook As Activity In Me.Activities
                    ' Only the file name is compared, not the full path. A file with the same name
                    ' from another folder is treated as already open and refused.
                    If objWorkbook.ActivityTitle = fileName Then
                        System.Windows.Forms.MessageBox.Show(My.Resources.stringFileAlreadyOpen, My.Application.Info.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, Utilities.GetMessageBoxOptions)
                        Exit Sub
                    End If
                Next objWorkbook

                'Open the file
                LoadActivityFromFile(fileName, filePath)

            End If

        End If

    End Sub

    Public Sub OpenWithFile(ByVal filePath As String)

        'Set possible LeftRight variable
        Dim fileName As String

        'Get the file name
        fileName = System.IO.Path.GetFileName(filePath)

        'Open the file
        LoadActivityFromFile(fileName, filePath)

    End Sub

    Private Sub ChangeToEditMode()

        If ActiveActivity Is Nothing Then Exit Sub

        'Block events during initialization
        BlockToolbarEvents = True

        'Set flags
        LoadingSavedActivity = True
        LoadingActivity = True

        'Store the title for re-use
        Dim objActivityData As CActivityData
        objActivityData = New CActivityData
        ' The settings must be captured before LoadEditModeActivity, because that call replaces
        ' ActiveActivity with the new "Edit" activity. The previous activity and its tab stay
        ' open, and only ActiveActivity moves.
        objActivityData.SaveSettings(ActiveActivity)

        'Load an edit mode activity
        LoadEditModeActivity()

        'Reapply saved activity data to the newly create edit vesion
        objActivityData.ApplySettings(ActiveActivity)

        'Reload the new edit mode activity
        ActiveActivity.Generate()

        'Update the menus
        MenuUpdate()

        'Set flags
        LoadingSavedActivity = False
        LoadingActivity = False

        'Allow Toobar events to fire
        BlockToolbarEvents = False

    End Sub

    ''' <summary>
    ''' This sets none of the loading or toolbar flags itself. The caller sets and clears them
    ''' around this call.
    ''' </summary>
    Private Sub LoadEditModeActivity()

        'Turn off tab handling
        AllowTabProcessing = False

        'Activate needed Toolbars
        EnableToolbars()

        'Create a new activty object
        Dim objNewActivity As Activity = Nothing

        'Create a new edit mode activity ojbect while we don't know what type of activity it is
        objNewActivity = New EditModeActivity("Edit")

        'Add the new activity to the collection
        Activities.Add(objNewActivity)

        'Set the Activity as the Activity Maintained by the UI
        ActiveActivity = objNewActivity

        'Add the new Tab and Set it as active
        Dim objNewTab As Crownwood.DotNetMagic.Controls.TabPage
        objNewTab = New Crownwood.DotNetMagic.Controls.TabPage ' Create a new Tab Page
        objNewTab.Name = ActiveActivity.ActivityTitle
        objNewTab.Title = ActiveActivity.ActivityTitle
        objNewTab.Controls.Add(ActiveActivity.AcquireActivityUI()) ' Add the activity UI to the tabbed pane
        objNewTab.TabStop = False
        TabControl.TabPages.Add(objNewTab) ' Add the new tab to the tab control
        TabControl.SelectedTab = objNewTab ' Activvate the new tab

        'Enable the close button
        CloseToolStripMenuItem.Enabled = True

        'Turn tab handling on again
        AllowTabProcessing = True

    End Sub

#End Region

#Region " Activity Pane Code "

    Private Sub pnlHideRightTitle_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PanelHideRightTitle.Paint

        'Activities Pane Label

        Dim myFont As Font
        Try
            myFont = New Font("Arial", 9, FontStyle.Bold)
        Catch ex As Exception
        End Try

        ' After a 90 degree rotation a drawing point (x, y) lands at device (-y, x), so the text
        ' runs downward. For example, (18, -18) below puts the text 18 pixels from the left edge
        ' and 18 pixels from the top.
        e.Graphics.RotateTransform(90)
        If myFont IsNot Nothing Then myFont.Dispose()
        myFont = New Font(Me.PanelHideRightTitle.Font, FontStyle.Regular)
        Using objBrush As New SolidBrush(Me.PanelHideRightTitle.ForeColor)
            e.Graphics.DrawString("Activities", myFont, objBrush, 18, -18)
        End Using
        myFont.Dispose()

    End Sub

    Private Sub ShowHideActivitiesButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonShowActivities.Click, ButtonHideActivities.Click

        If Me.AppSettings.ActivitiesPaneVisible Then
            Me.AppSettings.ActivitiesPaneVisible = False
        Else
            Me.AppSettings.ActivitiesPaneVisible = True
        End If
        ShowHideActivitiesPane()

    End Sub

    Private Sub ShowHideActivitiesPane()

        ' Layout is suspended so the three visibility changes cause a single layout pass.
        Me.SuspendLayout()

        ' The pane is shown when ActivitiesPaneVisible is False and hidden when it is True. The
        ' toggle in ShowHideActivitiesButton_Click only flips the flag, so the saved value and the
        ' on-screen state keep this inverted pairing.
        If Not Me.AppSettings.ActivitiesPaneVisible Then

            'Show Activities Pane
            SplitterActivities.Visible = True
            PanelActivities.Visible = True
            PanelActivitiesHidden.Visible = False

        Else

            'Hide Activities Pane
            SplitterActivities.Visible = False
            PanelActivities.Visible = False
            PanelActivitiesHidden.Visible = True
            ' For docked controls, z-order decides the docking order. Bringing PanelTabBase to the
            ' front last lays it out after the hidden-pane strip.
            PanelActivitiesHidden.BringToFront()
            PanelTabBase.BringToFront()

        End If


        Me.ResumeLayout()

    End Sub

    Private Sub TreeViewActivities_NodeMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles TreeViewActivities.NodeMouseClick

        ' Only left clicks open activities. Other buttons just select the node.
        If e.Button = Windows.Forms.MouseButtons.Left Then
            SelectActivities(e.Node)
        End If

    End Sub

    Private Sub TreeViewActivities_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TreeViewActivities.KeyDown

        If e.KeyCode = Keys.Enter Then
            Dim objNode As TreeNode = Me.TreeViewActivities.SelectedNode
            SelectActivities(objNode)
        End If

    End Sub

    Private Sub SelectActivities(ByVal node As TreeNode)

        'Set the cursor
        Cursor.Current = Cursors.WaitCursor

        'Check to make sure that you aren't clicking on a folder node (unless it is "Traditional Bingo")
        If node.Level = 0 AndAlso node.Text <> "Custom" And node.Text <> "Traditional Bingo" Then
            'Reset the mouse pointer
            Cursor.Current = Cursors.Default
            Exit Sub
        End If

        'Select or Load the node
        Dim nodeName As String
        nodeName = node.Text
        LoadActivity(nodeName)

        'Reset the mouse pointer
        Cursor.Current = Cursors.Default

    End Sub

#End Region

End Class
End Namespace
