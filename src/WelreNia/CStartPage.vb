Imports Crownwood.DotNetMagic.Controls

Namespace WelreNia
Public Class CStartPage
    ''' <summary>
    ''' Identifies this class in every call to MExceptionHandler.HandleException below.
    ''' </summary>
    Private Shared _strModuleName As String = "CStartPage"

    ''' <summary>
    ''' The tab, panel and picture are Shared, so every reference to the start page uses the same
    ''' controls.
    ''' </summary>
    <CLSCompliant(False)> Public Shared WithEvents tbPage As New TabPage
    Public Shared WithEvents pnlPage As New Panel
    Public Shared WithEvents picBackground As New PictureBox

    Public WithEvents lblGettingStarted As New Label
    Public WithEvents lblGettingStartedText As New Label
    Public WithEvents lblOnlineTitle As New Label
    Public WithEvents lnklblZallaLor As New LinkLabel
    Public WithEvents lnklblForums As New LinkLabel
    Public WithEvents lnklblSupportEmail As New LinkLabel
    Public WithEvents lblHelpTitle As New Label
    Public WithEvents lnklblHelpContents As New LinkLabel
    Public WithEvents lnklblHelpIndex As New LinkLabel
    Public WithEvents lnklblHelpSearch As New LinkLabel
    ''' <summary>
    ''' Starts with a backslash because Application.StartupPath has no trailing one, so a startup
    ''' folder of ...\App gives ...\App\WelreNia.chm.
    ''' </summary>
    Private _strHelpFile As String = "\WelreNia.chm"
    Public WithEvents lblGettingWelreNia As New Label
    Public WithEvents lblWelreNiaText As New Label
    Public WithEvents lnklblWelreNia As New LinkLabel

    Private Shared SP As CStartPage

    ''' <summary>
    ''' Private so that the only way to get an instance is through Create.
    ''' </summary>
    Private Sub New()
    End Sub

    ''' <summary>
    ''' Returns the single shared instance. The first call creates it, and later calls return the
    ''' same object.
    ''' </summary>
    Public Shared Function Create() As CStartPage
        'Creates a new copy of itself
        If SP Is Nothing Then
            SP = New CStartPage
        End If

        Return SP
    End Function

    ''' <summary>
    ''' Builds the start page tab inside the workspace tab control and brings it to the front.
    ''' </summary>
    Public Sub LoadStartPage(ByVal objParent As Object)
        'This function depends wholly on the user not resizing the window. Therefore you must always have a minimum window size for your application.
        'Reason: If the window is resized and fields overlap, you can do nothing more to help the user see these overlapping fields.

        Dim intStartPosition As Integer 'This is the incremented value that all labels are set to base on.
        Dim intHolderPosition As Integer
        Dim myFont As Font 'Used for changing to one type of font
        Dim myFontStyle As FontStyle 'Used for changing to one type of font style
        Dim rmRM As System.Resources.ResourceManager
        Dim sngFontSize As Single
        Dim strFontName As String 'String holder of the Font Name

        Try
            intHolderPosition = 0

            'To build a start page. Add a tab, no caption bar needed.
            'Add Picture
            'Add labels and set font
            'Turn page visiblity on.

            'Initialize variables
            rmRM = New System.Resources.ResourceManager(GetType(FWorkspace))

            'Build start page. Add a tab.
            MStart.Workspace.tabWorkspace.TabPages.Add(tbPage)

            'Formats the tab.
            With tbPage
                .Visible = True
                .BackColor = SystemColors.ControlDark
                .Name = "StartPage"
                ' The 10-pixel padding keeps the docked picture off the tab edges, leaving a
                ' ControlDark border around it.
                .DockPadding.All = 10
                .Title = "Start Page"
                .TabIndex = intHolderPosition
            End With

            'Present all the information onto the picBackground.
            tbPage.Controls.Add(picBackground)

            With picBackground
                .Dock = DockStyle.Fill
                ' The image comes from FWorkspace's resources, so this key must match the resource
                ' name there. A missing key yields Nothing and the page shows no image; a missing
                ' resource file throws into the Catch.
                .Image = CType(rmRM.GetObject("picStartPageImage.Image"), Bitmap)
                .SizeMode = PictureBoxSizeMode.StretchImage
                .Location = New Point(41, 50)
                .Name = "picBackground"
                .Visible = True
                .TabIndex = intHolderPosition
                .TabStop = False
            End With

            ' Headings sit at this left offset. Body text and links are indented 20 more, at 40.
            intStartPosition = 20


            Dim strMessage As String = ""
            'Start page labels
            strFontName = "Tahoma"
            sngFontSize = 12
            myFontStyle = FontStyle.Regular
            ' Headings use Tahoma 12 regular. Body text and links use the same name and style at
            ' size 9.
            myFont = New Font(strFontName, sngFontSize, myFontStyle)

            'Put on a label with a Text of Getting Started
            'Create Label Getting Started
            picBackground.Controls.Add(lblGettingStarted)
            ' Every later control is placed from the Bottom of the one above it. Controls must be
            ' created in this order, and each one's font, text and AutoSize must be set before the
            ' next reads its Bottom.
            With lblGettingStarted
                .Parent = picBackground
                .Name = "lblGettingStarted"
                .Font = myFont
                .ForeColor = Color.DarkGray
                .AutoSize = True
                ' Transparent shows the picture behind the text because the label's parent is
                ' picBackground.
                .BackColor = Color.Transparent
                .Text = "Getting Started"
                .Left = intStartPosition

                .Top = 20
            End With

            'Change to next font
            sngFontSize = 9
            myFont = New Font(strFontName, sngFontSize, myFontStyle)

            'Create Label Getting Started Text
            strMessage = "To get started, select a custom or auto-generated activity from the Activities selection window or click on the New icon on the toolbar to create a new custom activity."

            picBackground.Controls.Add(lblGettingStartedText)
            With lblGettingStartedText
                .Parent = picBackground
                .Name = "lblGettingStartedText"
                .Font = myFont
                .ForeColor = Color.Gray
                ' Fixed size rather than AutoSize so the long message wraps within 300 pixels.
                ' Text that needs more than 60 pixels of height is cut off.
                .Height = 60
                .Width = 300
                .BackColor = Color.Transparent
                .Text = strMessage
                .Left = intStartPosition + 20
                .Top = lblGettingStarted.Bottom + 6
            End With

            'Create Label Help Title
            sngFontSize = 12
            myFont = New Font(strFontName, sngFontSize, myFontStyle)
            picBackground.Controls.Add(lblHelpTitle)
            With lblHelpTitle
                .Parent = picBackground
                .Name = "lblHelpTitle"
                .Font = myFont
                .ForeColor = Color.DarkGray
                .AutoSize = True
                .BackColor = Color.Transparent
                .Text = "Getting Help"
                .Left = intStartPosition

                ' Because the height is fixed, this heading always sits 70 pixels below the text's
                ' Top: 60 of height plus a 10-pixel gap.
                .Top = lblGettingStartedText.Bottom + 10
            End With

            'Create Content Link
            sngFontSize = 9
            myFont = New Font(strFontName, sngFontSize, myFontStyle)
            picBackground.Controls.Add(lnklblHelpContents)
            With lnklblHelpContents
                .Parent = picBackground
                .Name = "lnklblHelpContents"
                .LinkColor = Color.RoyalBlue
                .LinkBehavior = LinkBehavior.HoverUnderline
                .Font = myFont
                .AutoSize = True
                .BackColor = Color.Transparent
                .Text = "Help Contents"
                .Left = intStartPosition + 20

                .Top = lblHelpTitle.Bottom + 6
            End With


            'Create Label Help Index Link
            sngFontSize = 9
            myFont = New Font(strFontName, sngFontSize, myFontStyle)

            picBackground.Controls.Add(lnklblHelpIndex)
            With lnklblHelpIndex
                .Parent = picBackground
                .Name = "lnklblHelpIndex"
                .LinkColor = Color.RoyalBlue
                .LinkBehavior = LinkBehavior.HoverUnderline
                .Font = myFont
                .AutoSize = True
                .BackColor = Color.Transparent
                .Text = "Help Index"

                .Left = intStartPosition + 20

                ' Links within a group stack with no gap. Only the first link gets 6 pixels below
                ' its heading.
                .Top = lnklblHelpContents.Bottom
            End With

            'Create Label Help Search Link
            sngFontSize = 9
            myFont = New Font(strFontName, sngFontSize, myFontStyle)

            picBackground.Controls.Add(lnklblHelpSearch)
            With lnklblHelpSearch
                .Parent = picBackground
                .Name = "lnklblHelpSearch"
                .LinkColor = Color.RoyalBlue
                .LinkBehavior = LinkBehavior.HoverUnderline
                .Font = myFont
                .AutoSize = True
                .BackColor = Color.Transparent
                .Text = "Help Search"
                .Left = intStartPosition + 20

                .Top = lnklblHelpIndex.Bottom
            End With

            'Create a Label for Online Title
            sngFontSize = 12
            myFont = New Font(strFontName, sngFontSize, myFontStyle)
            picBackground.Controls.Add(lblOnlineTitle)
            With lblOnlineTitle
                .Parent = picBackground
                .Name = "lblOnlineTitle"
                .Font = myFont
                .ForeColor = Color.DarkGray
                .AutoSize = True
                .BackColor = Color.Transparent
                .Text = "Getting Information Online"
                .Left = intStartPosition
                ' A 10-pixel gap separates each group from the next heading, matching the gap
                ' above Getting Help.
                .Top = lnklblHelpSearch.Bottom + 10
            End With

            'Create a Link to the Website
            sngFontSize = 9
            myFont = New Font(strFontName, sngFontSize, myFontStyle)
            picBackground.Controls.Add(lnklblZallaLor)
            With lnklblZallaLor
                .Parent = picBackground
                .Name = "lnklblZallaLor"
                .LinkColor = Color.RoyalBlue
                .LinkBehavior = LinkBehavior.HoverUnderline
                .Font = myFont
                .AutoSize = True
                .BackColor = Color.Transparent
                .Text = "Northwind Learning Website"
                .Left = intStartPosition + 20
                .Top = lblOnlineTitle.Bottom + 6

            End With

            'Create a Link to the Forums
            sngFontSize = 9
            myFont = New Font(strFontName, sngFontSize, myFontStyle)
            picBackground.Controls.Add(lnklblForums)
            With lnklblForums
                .Parent = picBackground
                .Name = "lnklblForums"
                .LinkColor = Color.RoyalBlue
                .LinkBehavior = LinkBehavior.HoverUnderline
                .Font = myFont
                .AutoSize = True
                .BackColor = Color.Transparent
                .Text = "Northwind Learning Community Forums"
                .Left = intStartPosition + 20
                .Top = lnklblZallaLor.Bottom
            End With


            'Create a Link to the Support Email Address
            sngFontSize = 9
            myFont = New Font(strFontName, sngFontSize, myFontStyle)

            picBackground.Controls.Add(lnklblSupportEmail)
            With lnklblSupportEmail
                .Parent = picBackground
                .Name = "lnklblSupportEmail"
                .LinkColor = Color.RoyalBlue
                .LinkBehavior = LinkBehavior.HoverUnderline
                .Font = myFont
                .AutoSize = True
                .BackColor = Color.Transparent
                .Text = "Northwind Learning Support E-Mail"
                .Left = intStartPosition + 20
                .Top = lnklblForums.Bottom
            End With

            With MStart.Workspace.tabWorkspace
                ' Shows the tab control if it is hidden; otherwise the selected page would not be
                ' seen.
                If .Visible = False Then .Visible = True
                ' Add appends, so the last page is the start page just added, and selecting it
                ' brings it to the front.
                .TabPages(.TabPages.Count - 1).Selected = True

                .Refresh()
            End With

        Catch ex As Exception
            ' Errors from layout or resource loading go to the shared handler instead of reaching
            ' the caller.
            Call MExceptionHandler.HandleException(_strModuleName, ex)
        End Try
    End Sub

    'On click event: Goes to the website.
    Private Sub lnklblZallaLor_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lnklblZallaLor.Click
        Try
            'Declare variables used by this procedure

            Dim strWebsiteAddress As String 'Website address

            strWebsiteAddress = "http://www.northwind-learning.example"

            ' Process.Start with a URL hands it to the shell, which opens the default browser. If
            ' no program is registered it throws, and the Catch reports it.
            Process.Start(strWebsiteAddress)

        Catch ex As Exception
            Call MExceptionHandler.HandleException(_strModuleName, ex)
        End Try

    End Sub

    'On click event: Goes to the forum.
    Private Sub lnklblForums_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lnklblForums.Click
        Try
            'Declare variables used by this procedure

            Dim strForumsAddress As String 'Address of the forums

            strForumsAddress = "http://www.northwind-learning.example/forums"

            Process.Start(strForumsAddress)

        Catch ex As Exception
            Call MExceptionHandler.HandleException(_strModuleName, ex)
        End Try

    End Sub

    'Onclick event: Help Contents
    Private Sub lnklblHelpContents_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lnklblHelpContents.Click
        Try
            ' Opens the help file's contents tab, with the workspace window as its owner.
            Help.ShowHelp(MStart.Workspace, Application.StartupPath & _strHelpFile, HelpNavigator.TableOfContents)

        Catch ex As Exception
            Call MExceptionHandler.HandleException(_strModuleName, ex)
        End Try

    End Sub

    'Onclick event: Help Index
    Private Sub lnklblHelpIndex_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lnklblHelpIndex.Click
        Try
            Help.ShowHelp(MStart.Workspace, Application.StartupPath & _strHelpFile, HelpNavigator.Index)

        Catch ex As Exception
            Call MExceptionHandler.HandleException(_strModuleName, ex)
        End Try

    End Sub

    'Onclick event: Help Search
    Private Sub lnklblHelpSearch_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lnklblHelpSearch.Click
        Try
            ' Find opens the search tab, and the empty parameter starts it with no search term.
            Help.ShowHelp(MStart.Workspace, Application.StartupPath & _strHelpFile, HelpNavigator.Find, "")

        Catch ex As Exception
            Call MExceptionHandler.HandleException(_strModuleName, ex)
        End Try

    End Sub

    'On click event: Goes to the program's web page.
    Private Sub lnklblWelreNia_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lnklblWelreNia.Click
        Try
            'Declare variables used by this procedure
            Dim strWebsiteAddress As String 'Website address
            strWebsiteAddress = "http://www.northwind-learning.example/bingo.htm"

            Process.Start(strWebsiteAddress)

        Catch ex As Exception
            Call MExceptionHandler.HandleException(_strModuleName, ex)
        End Try

    End Sub

    'On click event: Support Email
    Private Sub lnklblSupportEmail_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lnklblSupportEmail.Click

        Try
            'Declare variables used by this procedure
            Dim strEmailAddress As String 'Email Address you wish to open a connection to

            ' The mailto: scheme makes the shell open the default e-mail program with a new
            ' message to this address. If no mail program is registered, it throws into the Catch.
            strEmailAddress = "mailto:support@northwind-learning.example"

            'Call the default Email Sending Program
            Process.Start(strEmailAddress)

        Catch ex As Exception
            MExceptionHandler.HandleException(_strModuleName, ex)
        End Try
    End Sub
End Class
End Namespace
